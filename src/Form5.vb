' A color picker window where three trackbars and three text boxes hold red, green and blue
' values, and SetBackColor shows them as decimal text, a "#RRGGBB" code, an "R,G,B" string and a
' preview swatch. Typed values go through ChangeColorByText, which validates them, clamps them and
' moves the trackbars before redrawing, while trackbar moves redraw directly. The constructor
' reads the window size, position and maximized flag from an INI file into configdata, and the
' closing handler writes them back. The insert buttons hand the hex or decimal string to
' Form2.phraseInsert, and the font name comes from Form1.configdata.
Imports System.IO

Public Class Form5
    'API宣言
    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias _
    "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal _
    lpKeyName As String, ByVal lpDefault As String, ByVal _
    lpReturnedString As String, ByVal nSize As Integer, ByVal _
    lpFileName As String) As Integer

    Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias _
    "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal _
    lpKeyName As String, ByVal lpString As String, ByVal lpFileName _
    As String) As Integer

    ''' <summary>
    ''' The API copies the value followed by a null character into a 255-space buffer, and the text
    ''' before the first null is returned; a missing key yields Defaults the same way, so "640"
    ''' stored or defaulted comes back as "640".
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, _
      ByVal Defaults As String, ByVal Filename As String) As String

        Dim ws As String

        ws = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, ws, Len(ws), Filename)

        GetIni = Microsoft.VisualBasic.Left(ws, InStr(ws, vbNullChar) - 1)

    End Function

    ''' <summary>
    ''' The API's return value is ignored, so a failed write goes unreported.
    ''' </summary>
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, _
      ByVal Param As String, ByVal Filename As String)

        WritePrivateProfileString(ApName, KeyName, Param, Filename)

    End Sub

    'INI設定
    Dim configdata As New ArrayList()
    ''' <summary>
    ''' configdata holds, in the order the constructor adds them, width, height, left, top and the
    ''' maximization flag as strings; configkakikomi reads and overwrites them by these indexes 0 to
    ''' 4.
    ''' </summary>
    Dim iniFilePath As String = My.Application.Info.DirectoryPath + "\data\config1.ini"

    '初期化
    Private Sub InitProc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'トラックバーの位置から、それに合った値をtextBoxに入れる
        '引数次第で、この処理をお願いする
        SetBackColor(trbRed.Value, trbGreen.Value, trbBlue.Value)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist for the font and position settings;
    ''' when the INI file is missing, reading still goes on and every key falls back to its default.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        '起動前に必要ファイルがあるかどうかをチェック
        If Not File.Exists(iniFilePath) Then
            MessageBox.Show("INIファイルが既定の場所にありません！" & vbCrLf &
            "(既定の場所→" & iniFilePath & ")", "起動エラー！",
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A form closed in its constructor is disposed before it is shown, so it closes once loaded.
            AddHandler Load, Sub() Me.Close()
        End If

        'CONFIGファイル読み込み(設定をすべてここに書くと、サイズが大きくならないか→ローカル変数での制約)
        configdata.Add(GetIni("FORM5", "formXs", "", iniFilePath)) '幅
        configdata.Add(GetIni("FORM5", "formYs", "", iniFilePath)) '高さ
        configdata.Add(GetIni("FORM5", "formXc", "", iniFilePath)) '位置
        configdata.Add(GetIni("FORM5", "formYc", "", iniFilePath))
        ' Only this key has a non-empty default, so a missing entry means normal size, while an
        ' empty position or size means nothing stored yet.
        configdata.Add(GetIni("FORM5", "maximization", "0", iniFilePath)) '大きさ(0:通常/1:最大化)

        '最大化設定
        If configdata(4) = 1 Then
            ' configdata(4) is a string, and Visual Basic converts it for the comparison, so "1"
            ' maximizes and "0" leaves the designed state.
            Me.WindowState = FormWindowState.Maximized
        End If

        'フォントデザイン設定
        txtRed.Font = New System.Drawing.Font(Form1.configdata(14).ToString(), 9)
        txtGreen.Font = New System.Drawing.Font(Form1.configdata(14).ToString(), 9)
        txtBlue.Font = New System.Drawing.Font(Form1.configdata(14).ToString(), 9)
        tbColor10.Font = New System.Drawing.Font(Form1.configdata(14).ToString(), 9)
        tbColor16.Font = New System.Drawing.Font(Form1.configdata(14).ToString(), 9)

        '位置設定(前回表示の際の場所に表示：スクリーン外の時は、フォーム中心)
        If (Not configdata(2) = "") And (Not configdata(3) = "") AndAlso Form1.IsPointOnScreen(configdata(2), configdata(3)) Then
            ' Location is only honored at first display when StartPosition is Manual, so this must
            ' be set before it.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(configdata(2), configdata(3))
        End If

    End Sub

    ''' <summary>
    ''' Shown follows Load, so the focus and selection land once the window is visible.
    ''' </summary>
    Private Sub Form5_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Shown
        'Ｒの値の欄をフォーカスする。(連続作業ならすぐに入力状態にしてあげる。)
        txtRed.Focus()
        txtRed.SelectAll()
    End Sub

    ''' <summary>
    ''' The single place every display is refreshed; it never moves the trackbars, so callers pass
    ''' trackbar values already in range. For 300, -5 and 16 it shows 255, 0 and 16, "#FF0010" and
    ''' "255,0,16".
    ''' </summary>
    Private Sub SetBackColor(ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer)
        '0～255に収める。
        Red = Math.Max(0, Math.Min(255, Red))
        Green = Math.Max(0, Math.Min(255, Green))
        Blue = Math.Max(0, Math.Min(255, Blue))
        '表示する。
        txtRed.Text = Red.ToString()
        txtGreen.Text = Green.ToString()
        txtBlue.Text = Blue.ToString()
        ' X2 pads each component to two uppercase hex digits, so 10 becomes "0A".
        tbColor16.Text = "#" & Red.ToString("X2") & Green.ToString("X2") & Blue.ToString("X2")
        tbColor10.Text = Red.ToString() & "," & Green.ToString() & "," & Blue.ToString()
        '見た目を変える。
        PictureBox1.BackColor = Color.FromArgb(Red, Green, Blue)
    End Sub


    ''' <summary>
    ''' Scroll fires only for user moves, not when code sets Value, so the text boxes stay in step
    ''' without looping back here.
    ''' </summary>
    Private Sub ChangeColor(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                        Handles trbRed.Scroll, trbGreen.Scroll, trbBlue.Scroll
        'トラックバーの位置から、それの値をtextBoxに入れる
        SetBackColor(trbRed.Value, trbGreen.Value, trbBlue.Value)
    End Sub

    ''' <summary>
    ''' Leaving any one of the three boxes re-checks all three.
    ''' </summary>
    Private Sub ChangeColorByText2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRed.Leave, txtGreen.Leave, txtBlue.Leave
        ChangeColorByText()
    End Sub
    ''' <summary>
    ''' Enter in each field moves focus along red, green, blue, hex code, decimal string and back to
    ''' red; the three number fields also apply their values on the way.
    ''' </summary>
    Private Sub ChangeColorByTextRED(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtRed.KeyDown
        If e.KeyCode = Keys.Enter Then
            '4.1ver proc_Error_ChangeColorByText. Enterを押した後に「エラー音」
            ChangeColorByText()
            ' Moving the focus fires txtRed.Leave, which runs ChangeColorByText a second time.
            txtGreen.Focus()
        End If
    End Sub
    Private Sub ChangeColorByTextGREEN(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtGreen.KeyDown
        If e.KeyCode = Keys.Enter Then
            '4.1ver proc_Error_ChangeColorByText. Enterを押した後に「エラー音」
            ChangeColorByText()
            txtBlue.Focus()
        End If
    End Sub
    Private Sub ChangeColorByTextBLUE(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtBlue.KeyDown
        If e.KeyCode = Keys.Enter Then
            '4.1ver proc_Error_ChangeColorByText. Enterを押した後に「エラー音」
            ChangeColorByText()
            tbColor16.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The two output fields only pass focus along; editing them never changes the color.
    ''' </summary>
    Private Sub tbColor16_KeyDown(sender As Object, e As KeyEventArgs) Handles tbColor16.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbColor10.Focus()
        End If
    End Sub
    Private Sub tbColor10_KeyDown(sender As Object, e As KeyEventArgs) Handles tbColor10.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRed.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Boxes are checked in red, green, blue order. A valid integer is clamped, pushed to its
    ''' trackbar and written back, so "300" becomes 255. The first box that fails, including an
    ''' empty one, stops the method with a message and focus on that box, leaving later boxes and
    ''' the preview untouched.
    ''' </summary>
    Sub ChangeColorByText()
        '値が0～255 0～255 0～255の範囲かチェックする。ダメなら処理を終わる。
        Dim red As Integer
        Dim green As Integer
        Dim blue As Integer
        If Integer.TryParse(txtRed.Text, red) Then
            trbRed.Value = Math.Max(0, Math.Min(255, red))
            ' The clamped Integer is converted to text by Visual Basic's implicit conversion.
            txtRed.Text = Math.Max(0, Math.Min(255, red))
        Else
            MessageBox.Show("0～255の整数を入力して下さい")
            txtRed.Focus()
            txtRed.SelectAll()
            Exit Sub
        End If
        If Integer.TryParse(txtGreen.Text, green) Then
            trbGreen.Value = Math.Max(0, Math.Min(255, green))
            txtGreen.Text = Math.Max(0, Math.Min(255, green))
        Else
            MessageBox.Show("0～255の整数を入力して下さい")
            txtGreen.Focus()
            txtGreen.SelectAll()
            Exit Sub
        End If
        If Integer.TryParse(txtBlue.Text, blue) Then
            trbBlue.Value = Math.Max(0, Math.Min(255, blue))
            txtBlue.Text = Math.Max(0, Math.Min(255, blue))
        Else
            MessageBox.Show("0～255の整数を入力して下さい")
            txtBlue.Focus()
            txtBlue.SelectAll()
            Exit Sub
        End If
        '値をセットする。
        SetBackColor(trbRed.Value, trbGreen.Value, trbBlue.Value)
    End Sub

    Private Sub Form5_FormClosed(ByVal sender As Object, _
        ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Form1's colorwin text is reset to "0" once this window has closed.
        Form1.colorwin.Text = "0"
    End Sub
    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are written while the form still has its final state and bounds.
        configkakikomi()
    End Sub
    ''' <summary>
    ''' Empty entries are filled from RestoreBounds so the conversions to Integer below always have
    ''' a number to read.
    ''' </summary>
    Sub configkakikomi()
        ' With nothing stored yet, the bounds from before maximizing or minimizing stand for it.
        If configdata(0) = "" Then configdata(0) = RestoreBounds.Width.ToString
        If configdata(1) = "" Then configdata(1) = RestoreBounds.Height.ToString
        If configdata(2) = "" Then configdata(2) = RestoreBounds.Left.ToString
        If configdata(3) = "" Then configdata(3) = RestoreBounds.Top.ToString
        '位置座標書き込み
        Dim stX As Integer
        Dim stY As Integer
        ' A negative Left, as a minimized window has, keeps the stored position instead of saving
        ' the off-screen one.
        If Me.Left < 0 Then
            stX = configdata(2)
            stY = configdata(3)
        Else
            stX = Me.Left
            stY = Me.Top
        End If
        'サイズと最大化書き込み
        Dim sizeX As Integer
        Dim sizeY As Integer

        ' A maximized window saves the stored normal size with flag 1, so the next opening
        ' maximizes, while a minimized one saves the stored size and leaves the flag as it was
        ' read. Only the normal state saves the current size and clears the flag.
        If Me.WindowState = FormWindowState.Maximized Then
            sizeX = configdata(0)
            sizeY = configdata(1)
            configdata(4) = 1
        ElseIf Me.WindowState = FormWindowState.Minimized Then
            sizeX = configdata(0)
            sizeY = configdata(1)
        Else
            sizeX = Me.Width
            sizeY = Me.Height
            configdata(4) = 0
        End If


        PutIni("FORM5", "formXs", sizeX.ToString(), iniFilePath) '幅
        PutIni("FORM5", "formYs", sizeY.ToString(), iniFilePath) '高さ
        PutIni("FORM5", "formXc", stX.ToString(), iniFilePath) '位置
        PutIni("FORM5", "formYc", stY.ToString(), iniFilePath)
        PutIni("FORM5", "maximization", configdata(4), iniFilePath) '大きさ(0:通常/1:最大化)
    End Sub

    ''' <summary>
    ''' Setting both boxes and trackbars keeps them matched without a second validation pass.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'リセット
        txtRed.Text = "0"
        txtGreen.Text = "0"
        txtBlue.Text = "0"
        trbRed.Value = 0
        trbGreen.Value = 0
        trbBlue.Value = 0
        SetBackColor(trbRed.Value, trbGreen.Value, trbBlue.Value)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '16進化されたカラーコードの挿入
        phraseInsert(tbColor16.Text)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'RGBの挿入
        phraseInsert(tbColor10.Text)
    End Sub
    ''' <summary>
    ''' The text is placed in Form2's phrasei field before Form2.phraseInsert runs, then echoed on
    ''' Form1's status label.
    ''' </summary>
    Private Sub phraseInsert(ByVal phrasei As String)
        Form2.phrasei = phrasei
        Form2.phraseInsert()

        Form1.Label1.Text = "色情報挿入：" + phrasei
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Next's upper bound is exclusive, so each value is 0 to 255, and routing through
    ''' ChangeColorByText moves the trackbars too.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        'ランダム
        Dim randNum As New Random()

        txtRed.Text = randNum.Next(0, 256)
        txtGreen.Text = randNum.Next(0, 256)
        txtBlue.Text = randNum.Next(0, 256)

        ChangeColorByText()
    End Sub

    ''' <summary>
    ''' Text minus 10 relies on Visual Basic's string-to-number conversion; "5" becomes -5, which
    ''' ChangeColorByText clamps to 0.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        '全-10
        txtRed.Text = txtRed.Text - 10
        txtGreen.Text = txtGreen.Text - 10
        txtBlue.Text = txtBlue.Text - 10

        ChangeColorByText()
    End Sub

    ''' <summary>
    ''' With a string and a number, + adds numerically here, so "250" becomes 260 and is then
    ''' clamped to 255.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        '全+10
        txtRed.Text = txtRed.Text + 10
        txtGreen.Text = txtGreen.Text + 10
        txtBlue.Text = txtBlue.Text + 10

        ChangeColorByText()
    End Sub

    ''' <summary>
    ''' Each field is tinted light blue while focused and returns to the window color on Leave; for
    ''' the number fields that Leave handler runs alongside ChangeColorByText2.
    ''' </summary>
    Private Sub tbColor16_Enter(sender As Object, e As EventArgs) Handles tbColor16.Enter
        tbColor16.BackColor = Color.FromArgb(223, 239, 255)
    End Sub
    Private Sub tbColor16_Leave(sender As Object, e As EventArgs) Handles tbColor16.Leave
        tbColor16.BackColor = SystemColors.Window
    End Sub
    Private Sub tbColor10_Enter(sender As Object, e As EventArgs) Handles tbColor10.Enter
        tbColor10.BackColor = Color.FromArgb(223, 239, 255)
    End Sub
    Private Sub tbColor10_Leave(sender As Object, e As EventArgs) Handles tbColor10.Leave
        tbColor10.BackColor = SystemColors.Window
    End Sub
    Private Sub txtRed_Enter(sender As Object, e As EventArgs) Handles txtRed.Enter
        txtRed.BackColor = Color.FromArgb(223, 239, 255)
    End Sub
    Private Sub txtRed_Leave(sender As Object, e As EventArgs) Handles txtRed.Leave
        txtRed.BackColor = SystemColors.Window
    End Sub
    Private Sub txtGreen_Enter(sender As Object, e As EventArgs) Handles txtGreen.Enter
        txtGreen.BackColor = Color.FromArgb(223, 239, 255)
    End Sub
    Private Sub txtGreen_Leave(sender As Object, e As EventArgs) Handles txtGreen.Leave
        txtGreen.BackColor = SystemColors.Window
    End Sub
    Private Sub txtBlue_Enter(sender As Object, e As EventArgs) Handles txtBlue.Enter
        txtBlue.BackColor = Color.FromArgb(223, 239, 255)
    End Sub
    Private Sub txtBlue_Leave(sender As Object, e As EventArgs) Handles txtBlue.Leave
        txtBlue.BackColor = SystemColors.Window
    End Sub
End Class
