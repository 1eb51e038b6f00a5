''' <summary>
''' Shared helpers for a register-style Windows Forms program: warning tones, money and count
''' formatting, modal input dialogs, key-to-digit conversion, data file paths and file pickers. The
''' input-box functions share P5_ReturnChar with their forms: each function clears it, shows its
''' form modally, and reads it back only after an OK result, so a form must write its input there
''' before it closes with OK. P5_Sys_Check builds each data file path with P5_Sys_GetPath under
''' P5_Sys_HozonPath and calls P5_Sys_Create for any file not yet present. Most results are returned
''' as Object because the functions declare no return type.
''' </summary>
Module Pasoreji5_Kansu


#Region "Pasoreji5_グローバル変数"
    ''' <summary>
    ''' Per-user local application data folder; every path from P5_Sys_GetPath is built under it,
    ''' and P5_Sys_Check creates it if needed.
    ''' </summary>
    Friend P5_Sys_HozonPath As String = Application.LocalUserAppDataPath
#End Region

#Region "Beep定義"
    '警告ビープ音を発生させる    
    Friend Declare Function Beep Lib "KERNEL32.DLL" _
        (ByVal dwFlags As Integer, ByVal dwDuration As Integer) _
               As Integer
#End Region

#Region "Pasoreji5_型宣言"
    ''' <summary>
    ''' Chooses the tone pattern played by Ring_BEEP.
    ''' </summary>
    Friend Enum P5_BEEP_TYPE
        B_ERROR
        B_OK
        B_TEND
        B_KEYTYPE

    End Enum

    ''' <summary>
    ''' Selects one of four data files in P5_Sys_GetPath; P5_Sys_Check walks all four.
    ''' </summary>
    Friend Enum P5_Sys_FileType
        SD
        ZSD
        TD
        QD
    End Enum

    Friend Enum P5_HyoujiType
        Kin
        Kosu
    End Enum

    ''' <summary>
    ''' D_YN is True only when the dialog was confirmed, and D_Str then holds the entered text;
    ''' otherwise they stay False and "".
    ''' </summary>
    Friend Structure Dialog_Return
        Friend D_YN As Boolean
        Friend D_Str As String
    End Structure

    Friend Structure TypeSD
        Friend Co As String
        Friend Na As String
        Friend Ba As Long
        Friend GNo As Integer
    End Structure

    Friend Structure TypeZD
        Friend Hi As Date
        Friend Co As String
        Friend Ka As Long
        Friend Ko As Int64
    End Structure


#End Region


    ''' <summary>
    ''' The first Beep argument is the tone frequency in Hz and the second the length in ms; each
    ''' call blocks until its tone ends, so B_TEND plays a falling 2000, 1500, 1000 Hz run of about
    ''' 300 ms.
    ''' </summary>
    Friend Sub Ring_BEEP(ByVal RingMode As P5_BEEP_TYPE) '音演奏
        Select Case RingMode
            Case P5_BEEP_TYPE.B_ERROR
                Call Beep(1600, 300)
            Case P5_BEEP_TYPE.B_OK
                Call Beep(1000, 100)
            Case P5_BEEP_TYPE.B_TEND
                Call Beep(2000, 100)
                Call Beep(1500, 100)
                Call Beep(1000, 100)
            Case P5_BEEP_TYPE.B_KEYTYPE
                Call Beep(1800, 100)



        End Select


    End Sub

    ''' <summary>
    ''' Val turns the Long into a Double before formatting, so 1234567 as Kin gives "\1,234,567" and
    ''' 5 as Kosu gives "5個"; an undefined Type returns the bare number, not a string.
    ''' </summary>
    Friend Function P5_Hyouji_Suchi(ByVal Type As P5_HyoujiType, ByVal Suuchi As Long)
        Select Case Type
            Case P5_HyoujiType.Kin
                Return String.Format("\{0:#,##0}", Val(Suuchi))
            Case P5_HyoujiType.Kosu
                Return String.Format("{0:#,##0}個", Val(Suuchi))
            Case Else
                Return Suuchi
        End Select

    End Function
    ''' <summary>
    ''' Filled by the dialog forms and read by the input-box functions right after ShowDialog
    ''' returns; each function resets it first so earlier input cannot leak into a new call.
    ''' </summary>
    Friend P5_ReturnChar As String
    ''' <summary>
    ''' A fresh F_Quick is created and disposed on each call; unlike the input boxes, OK sets D_YN
    ''' True even when P5_ReturnChar is still empty.
    ''' </summary>
    Friend Function P5_ScoQuick() As Dialog_Return
        Dim Focom As New F_Quick
        Dim YOR As Dialog_Return '戻り点と文字列の構造体
        YOR.D_YN = False
        YOR.D_Str = ""
        P5_ReturnChar = ""

        Dim DR As DialogResult = Focom.ShowDialog '呼び出し
        ' The result is already held in DR, so the form can be disposed before it is examined.
        Focom.Dispose()
        If DR = Windows.Forms.DialogResult.OK Then
            YOR.D_YN = True
            YOR.D_Str = P5_ReturnChar
            Return YOR
        Else
            Return YOR
        End If

    End Function

    ''' <summary>
    ''' Uses the default instance of F_SCOINPUTBOX, so the title and message are rewritten on every
    ''' call and the text is returned unchanged.
    ''' </summary>
    Friend Function P5_ScoInputBox(ByVal D_Title As String, ByVal D_Messe As String) As Dialog_Return


        Dim YOR As Dialog_Return '戻り点と文字列の構造体
        YOR.D_YN = False
        YOR.D_Str = ""
        P5_ReturnChar = ""

        Dim DR As Integer = 0 'ダイアログリザルの代わり　フォームシェイプダイアログを使わないため

        F_SCOINPUTBOX.Text = D_Title
        F_SCOINPUTBOX.L_Messe.Text = D_Messe

        DR = F_SCOINPUTBOX.ShowDialog

        ' Cancel and every other result return D_YN = False.
        If DR = DialogResult.OK Then
            ' OK with no entered text is treated the same as Cancel.
            If P5_ReturnChar = "" Then
                Return YOR
            Else
                YOR.D_YN = True
                YOR.D_Str = P5_ReturnChar
                Return YOR
            End If

        Else
            Return YOR
        End If
    End Function

    ''' <summary>
    ''' Same flow as P5_ScoInputBox, but the entry is read as a number.
    ''' </summary>
    Friend Function P5_KINInputBox(ByVal D_Title As String, ByVal D_Messe As String) As Dialog_Return


        Dim YOR As Dialog_Return '戻り点と文字列の構造体
        YOR.D_YN = False
        YOR.D_Str = ""
        P5_ReturnChar = ""

        Dim DR As Integer = 0 'ダイアログリザルの代わり　フォームシェイプダイアログを使わないため

        F_KININPUTBOX.Text = D_Title
        F_KININPUTBOX.L_Messe.Text = D_Messe

        DR = F_KININPUTBOX.ShowDialog

        If DR = DialogResult.OK Then
            If P5_ReturnChar = "" Then
                Return YOR
            Else
                YOR.D_YN = True
                ' Val reads leading digits and stops at the first invalid character, so "1200abc"
                ' gives "1200" and "abc" gives "0", stored back as a string.
                YOR.D_Str = Val(P5_ReturnChar)
                Return YOR
            End If

        Else
            Return YOR
        End If
    End Function

    ''' <summary>
    ''' Same numeric handling as P5_KINInputBox, using the F_KoInputbox form.
    ''' </summary>
    Friend Function P5_KOSUInputBox(ByVal D_Title As String, ByVal D_Messe As String) As Dialog_Return


        Dim YOR As Dialog_Return '戻り点と文字列の構造体
        YOR.D_YN = False
        YOR.D_Str = ""
        P5_ReturnChar = ""

        Dim DR As Integer = 0 'ダイアログリザルの代わり　フォームシェイプダイアログを使わないため

        F_KoInputbox.Text = D_Title
        F_KoInputbox.L_Messe.Text = D_Messe

        DR = F_KoInputbox.ShowDialog

        If DR = DialogResult.OK Then
            If P5_ReturnChar = "" Then
                Return YOR
            Else
                YOR.D_YN = True
                YOR.D_Str = Val(P5_ReturnChar)
                Return YOR
            End If

        Else
            Return YOR
        End If
    End Function
    ''' <summary>
    ''' Same numeric handling as P5_KINInputBox, using the F_NUMINPUTBOX form.
    ''' </summary>
    Friend Function P5_NUMInputBox(ByVal D_Title As String, ByVal D_Messe As String) As Dialog_Return


        Dim YOR As Dialog_Return '戻り点と文字列の構造体
        YOR.D_YN = False
        YOR.D_Str = ""
        P5_ReturnChar = ""

        Dim DR As Integer = 0 'ダイアログリザルの代わり　フォームシェイプダイアログを使わないため

        F_NUMINPUTBOX.Text = D_Title
        F_NUMINPUTBOX.L_Messe.Text = D_Messe

        DR = F_NUMINPUTBOX.ShowDialog

        If DR = DialogResult.OK Then
            If P5_ReturnChar = "" Then
                Return YOR
            Else
                YOR.D_YN = True
                YOR.D_Str = Val(P5_ReturnChar)
                Return YOR
            End If

        Else
            Return YOR
        End If
    End Function
    ''' <summary>
    ''' The top-row digit keys D0 to D9 and the keypad digits NumPad0 to NumPad9 give their digit.
    ''' For example, D5 gives "5" and NumPad3 gives "3". Any other key gives "".
    ''' </summary>
    Friend Function P5_KeysHenkan(ByVal getkey As Integer)
        ' Both key ranges are contiguous in the Keys enumeration, so subtracting the first key of
        ' the range leaves the digit.
        Select Case getkey
            Case Keys.D0 To Keys.D9
                Return (getkey - Keys.D0).ToString
            Case Keys.NumPad0 To Keys.NumPad9
                Return (getkey - Keys.NumPad0).ToString
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' 各ファイルパスを戻す
    ''' </summary>
    ''' <param name="FType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function P5_Sys_GetPath(ByVal FType As P5_Sys_FileType)

        ' The Else branch returns 0 rather than a path and is reached only for a value outside the
        ' four members.
        Select Case FType
            Case P5_Sys_FileType.SD
                Return P5_Sys_HozonPath & "\SD2.pr5sd"
            Case P5_Sys_FileType.ZSD
                Return P5_Sys_HozonPath & "\ZD.pr5zsd"
            Case P5_Sys_FileType.TD
                Return P5_Sys_HozonPath & "\TD.pr5td"
            Case P5_Sys_FileType.QD
                Return P5_Sys_HozonPath & "\QD.pr5qd"
            Case Else
                Return 0
        End Select


    End Function
    ''' <summary>
    ''' Call this before reading any data file: it ensures the folder exists, then creates an empty
    ''' file for each of the four types that is missing and leaves existing files untouched.
    ''' </summary>
    Friend Sub P5_Sys_Check()
        Dim Sybu As New ArrayList
        Sybu.Clear()

        Dim FType As P5_Sys_FileType
        ' CreateDirectory does nothing when the folder already exists, so repeated startup calls
        ' are harmless.
        System.IO.Directory.CreateDirectory(P5_Sys_HozonPath)

        Sybu.Add(P5_Sys_FileType.SD)
        Sybu.Add(P5_Sys_FileType.ZSD)
        Sybu.Add(P5_Sys_FileType.TD)
        Sybu.Add(P5_Sys_FileType.QD)

        ' Each boxed enum in the ArrayList is unboxed into FType as the loop runs.
        For Each FType In Sybu
            If System.IO.File.Exists(P5_Sys_GetPath(FType)) = True Then
            Else
                P5_Sys_Create(P5_Sys_GetPath(FType))
            End If

        Next


    End Sub


    ''' <summary>
    ''' ファイルクリエイト
    ''' </summary>
    ''' <param name="Fpath"></param>
    ''' <remarks></remarks>
    Friend Sub P5_Sys_Create(ByVal Fpath As String)
        ' File.Create makes a zero-length file; the Using block closes the handle at once so later
        ' readers can open it.
        Using fs As System.IO.FileStream = System.IO.File.Create(Fpath)

        End Using

    End Sub
    ''' <summary>
    ''' Returns the chosen full path, or "" when the user cancels, so callers must test for ""
    ''' before opening anything.
    ''' </summary>
    Friend Function P5_GET_InputFPath(ByVal DefFname As String, ByVal DefFilter As String, ByVal DefTitle As String)


        ' ファイル選択ダイアログを作成する
        Dim ofdG As New Windows.Forms.OpenFileDialog()

        'ダイアログボックスの初期設定を行う
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する
        ofdG.FileName = DefFname
        '初期表示するディレクトリを指定する
        ofdG.InitialDirectory = ""
        '[ファイルの種類]で表示する選択肢を指定する
        ofdG.Filter = DefFilter
        '何番目のフィルタを選択しているか指定する
        '   1番目なら「1」を、2番目なら「2」を指定する
        ofdG.FilterIndex = 1
        'タイトルを設定する
        ofdG.Title = DefTitle
        ' With False, the process current directory may be left at the folder the user browsed to.
        ofdG.RestoreDirectory = False
        '存在しないファイルを指定された場合は警告メッセージを出す
        ofdG.CheckPathExists = True


        '  ダイアログを表示する
        If ofdG.ShowDialog() = DialogResult.OK Then
            Return ofdG.FileName
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns the chosen save path, or "" on cancel; the dialog itself asks before an existing
    ''' file is overwritten.
    ''' </summary>
    Friend Function P5_GET_OutputFPath(ByVal DefFname As String, ByVal DefFilter As String, ByVal DefTitle As String)


        ' SaveFileDialog クラスのインスタンスを作成
        Dim ofdG As New SaveFileDialog()

        'ダイアログボックスの初期設定を行う
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する
        ofdG.FileName = DefFname
        '初期表示するディレクトリを指定する
        ofdG.InitialDirectory = ""
        '[ファイルの種類]で表示する選択肢を指定する
        ofdG.Filter = DefFilter
        '何番目のフィルタを選択しているか指定する
        '   1番目なら「1」を、2番目なら「2」を指定する
        ofdG.FilterIndex = 1
        'タイトルを設定する
        ofdG.Title = DefTitle
        ofdG.RestoreDirectory = False
        '存在するファイルを指定されたら、上書きするか確認メッセージを表示する
        ofdG.OverwritePrompt = True
        '存在しないパスが指定されたら警告を表示する
        ofdG.CheckPathExists = True


        '  ダイアログを表示する
        If ofdG.ShowDialog() = DialogResult.OK Then
            Return ofdG.FileName
        Else
            Return ""
        End If
    End Function
End Module
