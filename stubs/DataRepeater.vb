' Stand-in for Microsoft.VisualBasic.PowerPacks.DataRepeater, which no registry serves.
' It shows its item template for the current item of DataSource, beside a scroll bar that moves
' from item to item. The template's controls are bound to the same list through the form's
' BindingContext, so the current item is that BindingContext's Position.
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class DataRepeater
        Inherits Control

        Private ReadOnly _itemTemplate As New Panel
        Private ReadOnly _scrollBar As New VScrollBar With {.Dock = DockStyle.Right, .LargeChange = 1, .Enabled = False}
        Private _dataSource As Object
        Private _manager As CurrencyManager

        Public Sub New()
            _itemTemplate.BorderStyle = BorderStyle.FixedSingle
            Controls.Add(_itemTemplate)
            Controls.Add(_scrollBar)
            AddHandler _scrollBar.ValueChanged, AddressOf ScrollBar_ValueChanged
        End Sub

        ''' <summary>
        ''' ItemTemplate is a plain Panel in this stub and is never copied, so only one item shows
        ''' at a time, whereas the library's ItemTemplate is a DataRepeaterItem that it repeats for
        ''' each visible row.
        ''' </summary>
        Public ReadOnly Property ItemTemplate As Panel
            Get
                Return _itemTemplate
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Attach()
            End Set
        End Property

        ''' <summary>-1 while nothing is bound.</summary>
        Public Property CurrentItemIndex As Integer
            Get
                If _manager Is Nothing Then Return -1
                Return _manager.Position
            End Get
            Set(value As Integer)
                If _manager IsNot Nothing Then _manager.Position = value
            End Set
        End Property

        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            Attach()
        End Sub

        Private Sub Attach()
            If _manager IsNot Nothing Then
                RemoveHandler _manager.ListChanged, AddressOf Manager_Changed
                RemoveHandler _manager.PositionChanged, AddressOf Manager_Changed
                _manager = Nothing
            End If
            If _dataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                _manager = CType(BindingContext(_dataSource), CurrencyManager)
                AddHandler _manager.ListChanged, AddressOf Manager_Changed
                AddHandler _manager.PositionChanged, AddressOf Manager_Changed
            End If
            Manager_Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub Manager_Changed(sender As Object, e As EventArgs)
            Dim count As Integer = If(_manager Is Nothing, 0, _manager.Count)
            _scrollBar.Enabled = count > 1
            _scrollBar.Maximum = Math.Max(count - 1, 0)
            _scrollBar.Value = Math.Max(CurrentItemIndex, 0)
            _itemTemplate.Visible = count > 0
        End Sub

        Private Sub ScrollBar_ValueChanged(sender As Object, e As EventArgs)
            If _manager IsNot Nothing AndAlso _scrollBar.Value < _manager.Count Then _manager.Position = _scrollBar.Value
        End Sub
    End Class
End Namespace
