''' <summary>
''' Removes a set number of characters from each line of Form1.TextBox1's selection, or of its whole
''' text when nothing is selected: from the line start, from the line end, or after a position
''' measured in code page 932 bytes. The constructor reads the mode and the byte position from the
''' FORM11 section of data\config1.ini. Form11_Shown applies the mode to the radio buttons, and
''' FormClosing writes both values back whenever the form closes. Enter moves focus toward the count
''' field, and Enter there or Button1 runs kaigyo, which writes the result back and closes the form.
''' </summary>
Public Class Form11

    Public Declare Ansi Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" ( _
    ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Ansi Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" ( _
    ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' Holds the raw INI strings by position: item 0 is the mode (0, 1 or 2) and item 1 is the byte
    ''' position, so the Add order in the constructor must stay as it is.
    ''' </summary>
    Dim configdata As New ArrayList
    Dim iniFilePath As String = My.Application.Info.DirectoryPath & "\data\config1.ini"

    Public Function GetIni( _
    ByVal ApName As String, _
    ByVal KeyName As String, _
    ByVal Defaults As String, _
    ByVal Filename As String) As String
        Dim ResultStr As String

        ResultStr = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, _
            ResultStr, Len(ResultStr), Filename)
        ' The API fills the 255-space buffer and ends the value with a null character, so the text
        ' before that null is the value, and values longer than 254 characters are cut short.
        GetIni = Strings.Left(ResultStr, InStr(ResultStr, vbNullChar) - 1)
    End Function

    Public Sub PutIni( _
    ByVal ApName As String, _
    ByVal KeyName As String, _
    ByVal Param As String, _
    ByVal Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub


    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        If System.IO.File.Exists(iniFilePath) = False Then
            ' ファイルが存在しない場合の処理
            MessageBox.Show("INIファイルが既定の場所にありません！" & vbCrLf & "(既定の場所→" & iniFilePath & ")", "起動エラー！", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
            ' A form closed in its constructor is disposed before it is shown, so it closes once loaded.
            AddHandler Load, Sub() Me.Close()
        End If

        ' If the file is missing these reads still run and return the default "0".
        configdata.Add(Me.GetIni("FORM11", "radio", "0", iniFilePath))
        configdata.Add(Me.GetIni("FORM11", "byte", "0", iniFilePath))

        ' The stored string is converted to Decimal and must lie within NumericUpDown2's Minimum
        ' and Maximum, or setting Value throws.
        NumericUpDown2.Value = CType(configdata.Item(1), Decimal)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        kaigyo()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kaigyo()
        End If
    End Sub

    Private Sub Form11_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The stored string is compared with numbers, so "0", "1" and "2" select the three modes
        ' and any other value falls back to RadioButton1.
        If configdata.Item(0) = 0 Then
            RadioButton1.Checked = True
            RadioButton1.Focus()
        ElseIf configdata.Item(0) = 1 Then
            RadioButton2.Checked = True
            RadioButton2.Focus()
        ElseIf configdata.Item(0) = 2 Then
            RadioButton3.Checked = True
            RadioButton3.Focus()
        Else
            RadioButton1.Checked = True
            RadioButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' RadioButton3 is also handled by RadioButton3_KeyDown, so Enter on it runs both handlers, and
    ''' each one moves focus.
    ''' </summary>
    Private Sub RadioButton1and2_KeyDown(sender As Object, e As KeyEventArgs) Handles RadioButton1.KeyDown, RadioButton2.KeyDown, RadioButton3.KeyDown
        If e.KeyCode = Keys.Enter Then
            NumericUpDown1.Focus()
        End If
    End Sub

    Private Sub RadioButton3_KeyDown(sender As Object, e As KeyEventArgs) Handles RadioButton3.KeyDown
        If e.KeyCode = Keys.Enter Then
            NumericUpDown2.Focus()
        End If
    End Sub

    Private Sub NumericUpDown2_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown2.KeyDown
        If e.KeyCode = Keys.Enter Then
            NumericUpDown1.Focus()
        End If
    End Sub

    Private Sub kaigyo()
        Dim honbun As String

        ' The same selection test at the end decides where the result goes.
        If Form1.TextBox1.SelectedText.Length >= 1 Then
            honbun = Form1.TextBox1.SelectedText
        Else
            honbun = Form1.TextBox1.Text
        End If

        Dim gyou As String
        Dim kekkabun As String
        gyou = ""
        kekkabun = ""
        If RadioButton3.Checked Then
            ' A position of 0 in byte mode becomes deletion from the line start, and that switch
            ' is also what is saved on close.
            If NumericUpDown2.Value = 0 Then RadioButton1.Checked = True
        End If

        Dim sono As Integer
        sono = 0
        ' The loop ends once the last line break is consumed, so a final one is put back after it.
        Dim owariKaigyo As Boolean = honbun.EndsWith(vbCrLf)
        Do While honbun.Length > 0
            Try
                ' With no CRLF left, IndexOf returns -1 and Substring throws, so the rest becomes
                ' the last line and sono = 1 ends the loop after it.
                gyou = honbun.Substring(0, (honbun.IndexOf(vbCrLf)))
            Catch ex As Exception
                'ここだったらその後の改行はできないので終了
                gyou = honbun
                sono = 1
            End Try
            honbun = honbun.Remove(0, honbun.IndexOf(vbCrLf) + 2)
            Try
                If RadioButton1.Checked Then
                    ' For "abcdef" with N = 2, this mode gives "cdef" and the next one gives
                    ' "abcd". A count larger than the line throws, and the outer catch empties the
                    ' line.
                    gyou = gyou.Substring(NumericUpDown1.Value)
                ElseIf RadioButton2.Checked Then
                    gyou = gyou.Substring(0, gyou.Length - NumericUpDown1.Value)
                Else
                    Dim tempstr2 As String
                    tempstr2 = gyou
                    Dim onestr As String
                    Dim onecount As Integer
                    Dim onecount2 As Integer
                    onecount2 = 0
                    Dim tempstr3 As String
                    tempstr3 = ""

                    Try


                        Do While tempstr2.Length > 0
                            onestr = tempstr2.Substring(0, 1)
                            tempstr2 = tempstr2.Remove(0, 1)
                            ' One-byte characters add 1 and two-byte characters add 2, while
                            ' others add nothing. Because the test is >=, a two-byte character
                            ' that crosses the position is kept whole. For example, "abcdef" with
                            ' position 2 and count 3 gives prefix "ab" and rest "cdef", so the
                            ' result is "abf".
                            onecount = System.Text.Encoding.GetEncoding(932) _
                                        .GetByteCount(onestr)
                            If onecount = 1 Then
                                onecount2 = onecount2 + 1
                            ElseIf onecount = 2 Then
                                onecount2 = onecount2 + 2
                            End If
                            tempstr3 &= onestr
                            If onecount2 >= NumericUpDown2.Value Then
                                ' If fewer characters remain than the count, Substring throws and
                                ' the catch keeps the prefix, so all of them are deleted. If the line
                                ' never reaches the position, gyou keeps the whole line.
                                gyou = tempstr3 & tempstr2.Substring(NumericUpDown1.Value)
                                Exit Try
                            End If
                        Loop

                    Catch ex As Exception
                        gyou = tempstr3
                    End Try
                End If
            Catch ex As Exception
                gyou = ""
            End Try

            ' Each line gets a leading CRLF, and the first one is removed after the loop, so lines
            ' "x" and "y" become "x" CRLF "y".
            kekkabun = kekkabun & vbCrLf & gyou

            If sono = 1 Then Exit Do
        Loop

        If kekkabun.Length >= 2 Then kekkabun = kekkabun.Remove(0, 2)
        If owariKaigyo Then kekkabun &= vbCrLf

        ' When there is a selection, the result goes to Form2 through phrasei and phraseInsert.
        ' Otherwise it replaces the whole text and the caret moves to the start.
        If Form1.TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = kekkabun
            Form2.phraseInsert()
        Else
            Form1.TextBox1.Text = kekkabun
            Form1.TextBox1.SelectionStart = 0
            Form1.TextBox1.SelectionLength = 0
        End If
        ' Closing raises FormClosing, which saves the current mode and byte position.
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        configkakikomi()
    End Sub

    Private Sub configkakikomi()
        Dim writedata As String
        If RadioButton1.Checked Then
            ' The values 0, 1 and 2 match the mapping that Form11_Shown reads back.
            writedata = 0
        ElseIf RadioButton2.Checked Then
            writedata = 1
        Else
            writedata = 2
        End If
        Me.PutIni("FORM11", "radio", writedata, iniFilePath)
        Me.PutIni("FORM11", "byte", NumericUpDown2.Value.ToString(), iniFilePath)
    End Sub
End Class
