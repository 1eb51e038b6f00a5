' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's own assembly throws
' NotImplementedException, and no registry serves a working one. Only the members that the
' program calls are here. DataBind fills each series' points from the rows of DataSource; the
' painting is plain: the titles, then each point's X label and Y value beside a simple bar.
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting
    ''' <summary>
    ''' Column, Line and Pie are numbered 0, 1 and 2 in this stub, but the library numbers them 10,
    ''' 3 and 17, so a value stored or compared as a number does not match between the two.
    ''' </summary>
    Public Enum SeriesChartType
        Column
        Line
        Pie
    End Enum

    Public Enum ChartValueType
        Auto
        [String]
    End Enum

    Public Enum MarkerStyle
        None
        Star5
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum TextOrientation
        Auto
        Stacked
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum ChartColorPalette
        None
        Excel
    End Enum

    Public Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ''' <summary>A collection found by index, as any list, and by its elements' names.</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits ObjectModel.Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named " & name)
            End Get
        End Property
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)

        Public Overloads Function Add(text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TextOrientation As TextOrientation
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
        Public Property Docking As Docking = Docking.Right
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double() = {0}
        ''' <summary>True where the row held no Y value (DBNull).</summary>
        Public Property IsEmpty As Boolean
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property IsVisibleInLegend As Boolean = True
        Public Property ChartType As SeriesChartType
        Public Property XValueMember As String = ""
        Public Property XValueType As ChartValueType
        Public Property YValueMembers As String = ""
        Public Property YAxisType As AxisType
        Public Property IsValueShownAsLabel As Boolean
        Public Property Label As String = ""
        Public Property Color As Color = Color.SteelBlue
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerSize As Integer = 5
        Public Property MarkerColor As Color
        Public ReadOnly Property Points As New List(Of DataPoint)
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public Property Palette As ChartColorPalette
        Public Property DataSource As Object

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ''' <summary>Each series takes one point a row: X from XValueMember, Y from YValueMembers.</summary>
        Public Sub DataBind()
            Dim rows As IList = If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), CType(DataSource, IList))
            For Each s As Series In Series
                s.Points.Clear()
                If rows Is Nothing Then Continue For
                For Each row As Object In rows
                    Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(row)
                    Dim x As Object = props(s.XValueMember).GetValue(row)
                    ' The whole YValueMembers string is looked up as a single property name, so a
                    ' comma-separated list of members, which the library accepts, finds no
                    ' property in this stub and fails.
                    Dim y As Object = props(s.YValueMembers).GetValue(row)
                    Dim p As New DataPoint With {.AxisLabel = Convert.ToString(x), .IsEmpty = IsDBNull(y) OrElse y Is Nothing}
                    If Not p.IsEmpty Then p.YValues = {Convert.ToDouble(y)}
                    s.Points.Add(p)
                Next
            Next
            Invalidate()
        End Sub

        ''' <summary>
        ''' This stub paints every series as labelled horizontal bars whatever its ChartType, and it
        ''' ignores chart areas, legends, palette, markers and 3D style, unlike the library, which
        ''' draws columns, lines or pies in their areas.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lineHeight As Integer = Font.Height + 2
            Dim top As Integer = 2
            For Each t As Title In Titles
                e.Graphics.DrawString(t.Text, Font, Brushes.Black, 2, top)
                top += lineHeight
            Next
            For Each s As Series In Series
                Dim max As Double = 0
                For Each p As DataPoint In s.Points
                    If Not p.IsEmpty Then max = Math.Max(max, Math.Abs(p.YValues(0)))
                Next
                e.Graphics.DrawString(s.Name, Font, Brushes.Black, 2, top)
                top += lineHeight
                Using bar As New SolidBrush(s.Color)
                    For Each p As DataPoint In s.Points
                        Dim text As String = p.AxisLabel & " : " & If(p.IsEmpty, "", p.YValues(0).ToString("#,##0"))
                        e.Graphics.DrawString(text, Font, Brushes.Black, 10, top)
                        If max > 0 AndAlso Not p.IsEmpty Then
                            e.Graphics.FillRectangle(bar, Width \ 2, top + 2, CInt((Width \ 2 - 10) * Math.Abs(p.YValues(0)) / max), lineHeight - 4)
                        End If
                        top += lineHeight
                    Next
                End Using
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
