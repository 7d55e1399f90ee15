''' <summary>
''' Lists numbered template files text\tpN.txt in DataGridView1, where row index r always stands for
''' file tp(r+1), previews the current row's file in TextBox1, and hands a chosen template's body to
''' Form2.phraseInsert. The constructor reads window size, position, column width, splitter distance
''' and a maximized flag from section FORM3 of data\config1.ini through GetIni, and configkakikomi
''' writes them back through PutIni while the form is closing. Swapping (two clicks in column 2,
''' tracked by irekaeFlg), moving up or down, and inserting or deleting rows rewrite or rename the
''' tp files first and then relabel column 0. Rows whose file is empty get a gray background, and
''' TpNameNoRenewal relies on that gray to give them the default name "テンプレ" plus their row number.
''' Much state is shared with Form1 (selectedCellNoTP, modeFLG, tenpuresuu, template, the encoding
''' label) and with Form2 (phrasei).
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Win32 ANSI INI reader: it copies the value, or lpDefault when the key or file is missing,
    ''' into the caller's buffer lpReturnedString, at most nSize characters including the
    ''' terminating null, and returns the count copied.
    ''' </summary>
    Declare Function GetPrivateProfileString _
         Lib "KERNEL32.DLL" _
         Alias "GetPrivateProfileStringA" ( _
             ByVal lpAppName As String, _
             ByVal lpKeyName As String, _
             ByVal lpDefault As String, _
             ByVal lpReturnedString As String, _
             ByVal nSize As Integer, _
             ByVal lpFileName As String _
         ) As Int32

    ''' <summary>
    ''' Win32 ANSI INI writer: it stores lpString under the section and key, creating the file or
    ''' section when they do not exist yet.
    ''' </summary>
    Declare Function WritePrivateProfileString _
   Lib "KERNEL32.DLL" _
   Alias "WritePrivateProfileStringA" ( _
       ByVal lpAppName As String, _
       ByVal lpKeyName As String, _
       ByVal lpString As String, _
       ByVal lpFileName As String _
   ) As Int32
    ''' <summary>
    ''' Gives the INI value, or Defaults when absent, as a trimmed string. The 255-space buffer
    ''' receives the value followed by a null, so a stored "800" comes back as "800"; values longer
    ''' than 254 characters are cut by the API.
    ''' </summary>
    Function GetIni( _
        ByVal ApName As String, _
        ByVal KeyName As String, _
        ByVal Defaults As String, _
        ByVal Filename As String _
    ) As String

        Dim st As String

        ' 読み込み用の文字列の確保
        st = Space(255)

        ' INIファイルの読み込み
        GetPrivateProfileString(
                ApName, KeyName, Defaults, st, Len(st), Filename
            )
        ' nullまでの副文字列を持ってくる
        GetIni = Strings.Left(st, InStr(st, vbNullChar) - 1)

    End Function

    ' データの書き込み関数
    Sub PutIni( _
        ByVal ApName As String, _
        ByVal KeyName As String, _
        ByVal Param As String, _
        ByVal Filename As String _
    )
        ' 書き込み
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub
    ''' <summary>
    ''' Path read only by phraseInsert through yomikomi; it is Public so that the file can be chosen
    ''' from outside the form.
    ''' </summary>
    Public fileurl As String
    ''' <summary>
    ''' Holds seven entries in fixed order: 0 formXs, 1 formYs, 2 formXc, 3 formYc, 4 columns0, 5
    ''' kugiri, 6 maximization. Entries start as strings from GetIni; configkakikomi may later put
    ''' the Integer 1 or 0 at index 6.
    ''' </summary>
    Dim configdata As New ArrayList
    Dim tenpuresuu As Integer = 20
    ''' <summary>
    ''' Name and 1-based number of the first row picked for a swap or move; row index is this number
    ''' minus 1.
    ''' </summary>
    Dim henkousuruTenpureMei As String
    Dim henkousuruTenpureNo As Integer
    ''' <summary>
    ''' 0 while waiting for the first click in column 2, 1 while waiting for the second.
    ''' </summary>
    Dim irekaeFlg As Integer = 0
    ''' <summary>
    ''' Built from the executable's folder, whereas the "text\tp" paths below are relative and so
    ''' resolve against the current directory.
    ''' </summary>
    Dim iniFilePath As String = My.Application.Info.DirectoryPath & "\data\config1.ini"
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Text last loaded into or saved from TextBox1; TextBox1_TextChanged compares against it to
    ''' flag unsaved edits.
    ''' </summary>
    Dim currentText As String
    ''' <summary>
    ''' 0 when the first picked file is empty, else 1; after a swap it decides whether the row that
    ''' now holds that content is gray.
    ''' </summary>
    Dim ikkaimeCell As Integer = 0
    Dim nikaimeCell As Integer = 0
    ''' <summary>
    ''' Character count of the file last loaded by GetPreviewText; 0 means an empty template.
    ''' </summary>
    Dim SelectedTP_Length As Integer = 0

    ''' <summary>
    ''' Settings are applied here, after InitializeComponent so the controls exist and before the
    ''' form is shown, so the stored size and position take effect from the first paint.
    ''' </summary>
    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        '---------データグリッドビューの幅を変更---------

        If System.IO.File.Exists(iniFilePath) = False Then
            ' Execution continues. With the file missing, every read below returns its default.
            MessageBox.Show("INIファイルが既定の場所にありません！" & vbCrLf & "(既定の場所→" & iniFilePath & ")", "起動エラー！", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A form closed in its constructor is disposed before it is shown, so it closes once loaded.
            AddHandler Load, Sub() Me.Close()
        End If

        ' An empty default means an absent key leaves the designer's value untouched in the checks
        ' below; only maximization gets "0".
        configdata.Add(GetIni("FORM3", "formXs", "", iniFilePath)) ';ウィンドウの幅
        configdata.Add(GetIni("FORM3", "formYs", "", iniFilePath)) ';ウィンドウの高さ
        configdata.Add(GetIni("FORM3", "formXc", "", iniFilePath)) ';左上座標
        configdata.Add(GetIni("FORM3", "formYc", "", iniFilePath)) ';左上座標
        configdata.Add(GetIni("FORM3", "columns0", "", iniFilePath)) ';テンプレ名列の幅（row0）
        configdata.Add(GetIni("FORM3", "kugiri", "", iniFilePath)) ';分割部分幅（分割比率博愛だと思われる）
        configdata.Add(GetIni("FORM3", "maximization", "0", iniFilePath)) ';画面最大化フラグ

        ' The string "1" equals the Integer 1 through VB's implicit conversion; a non-numeric
        ' stored value raises InvalidCastException here.
        If configdata(6) = 1 Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' The font family name comes from Form1's settings entry 14; the preview uses 8.25 pt and
        ' the grid 9 pt.
        TextBox1.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 8.25)
        DataGridView1.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9)


        ' Size is applied only when both width and height are stored; the strings convert to
        ' Integer implicitly.
        If Not configdata(0) = "" And Not configdata(1) = "" Then
            Me.Size = New Size(configdata(0), configdata(1))
        End If
        If Not (configdata(4) = "") Then
            DataGridView1.Columns(0).Width = configdata(4)
        End If
        If Not (configdata(5) = "") Then
            SplitContainer1.SplitterDistance = configdata(5)
        End If

        ' Position is restored only when both coordinates exist and Form1.IsPointOnScreen accepts
        ' them, so a window saved on a now-missing monitor opens at the default place.
        If Not configdata(2) = "" And Not configdata(3) = "" Then
            '画面がマルチモニターの外側であれば手動禁手動でも無いよりマシかもしれない。

            If Form1.IsPointOnScreen(configdata(2), configdata(3)) Then

                ' Without Manual start position, Windows would place the form itself and ignore
                ' Location.
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(configdata(2), configdata(3))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scrolls to the row remembered in Form1.selectedCellNoTP. If the saved row no longer exists,
    ''' for example 25 with only 20 rows, the assignment throws, the value becomes 0, and the next
    ''' pass leaves the sub with row 0 current.
    ''' </summary>
    Sub Form3_Shown() Handles Me.Shown
        DataGridView1.Select()

        While True
            If Form1.selectedCellNoTP = 0 Then
                Exit Sub
            End If
            Try

                DataGridView1.FirstDisplayedScrollingRowIndex = Form1.selectedCellNoTP
            Catch ex As Exception
                Form1.selectedCellNoTP = 0
                Continue While
            End Try
            Exit While
        End While

        ' Clearing first leaves only the restored cell selected; setting CurrentCell raises
        ' CurrentCellChanged, which loads that row's preview.
        DataGridView1.ClearSelection()

        DataGridView1.CurrentCell = DataGridView1.Rows(Form1.selectedCellNoTP).Cells(0)

    End Sub

    ''' <summary>
    ''' Entry point that inserts the file at fileurl into Form2.
    ''' </summary>
    Sub yomikomi()
        phraseInsert()
    End Sub


    Private Sub phraseInsert()
        ' ファイルを読み取る
        Dim linei As String
        Using sr As New System.IO.StreamReader(fileurl, System.Text.Encoding.GetEncoding("Shift_JIS"))
            linei = sr.ReadToEnd()
            Try

                ' Remove(1) keeps just the first character, so a header counts only when 【 is the
                ' very first character of the file.
                If linei.Remove(1).Contains("【") AndAlso linei.Contains("】") Then
                    Dim intPos19 As Integer = linei.IndexOf("】")
                    ' This drops everything through 】 and the line break after it. For "【挨拶】" +
                    ' CRLF + body, Remove(0, 6) leaves the body. An empty file ends in the catch
                    ' with the text unchanged.
                    linei = linei.Remove(0, intPos19 + 3)
                End If
            Catch ex As Exception

            End Try
            ' The text must be set on Form2 before phraseInsert is called, since that call takes
            ' its input from phrasei.
            Form2.phrasei = linei
            Form2.phraseInsert()
        End Using
    End Sub

    ''' <summary>
    ''' Runs after FormClosing has saved the settings, and resets Form1's template field to "0".
    ''' </summary>
    Private Sub Form3_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.template.Text = "0"
    End Sub


    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Mono's Application.Exit closes Form1 and then raises this event again. Form1 would then
        ' be made anew, so that repeat is skipped.
        If Not Application.OpenForms.OfType(Of Form1).Any() Then Exit Sub
        ' Settings are saved on every close except the repeated event skipped above.
        configkakikomi()

    End Sub

    ''' <summary>
    ''' Writes the form's geometry to the INI. Blank stored values are filled first, so the
    ''' maximized and minimized branches always have a size and position to fall back on.
    ''' </summary>
    Sub configkakikomi()
        ' With nothing stored yet, the bounds from before maximizing or minimizing stand for it.
        If configdata(0) = "" Then configdata(0) = RestoreBounds.Width.ToString
        If configdata(1) = "" Then configdata(1) = RestoreBounds.Height.ToString
        If configdata(2) = "" Then configdata(2) = RestoreBounds.Left.ToString
        If configdata(3) = "" Then configdata(3) = RestoreBounds.Top.ToString
        Dim formXc As Integer
        Dim formYc As Integer
        ' A minimized window sits far off-screen with a negative Left, and any window left of the
        ' primary screen also has one; both cases write the stored coordinates instead.
        If Me.Left < 0 Then
            formXc = configdata(2)
            formYc = configdata(3)
        Else
            formXc = Me.Left
            formYc = Me.Top
        End If


        Dim formXs As Integer
        Dim formYs As Integer
        ' Example: closing while maximized with 800x600 stored writes 800 and 600 and sets the
        ' flag to 1, so the next start reopens at 800x600 and then maximizes. Minimized keeps the
        ' stored size and leaves the flag as loaded; a normal window writes its current size and
        ' flag 0.
        If Me.WindowState = FormWindowState.Maximized Then
            formXs = configdata(0)
            formYs = configdata(1)
            configdata(6) = 1
        ElseIf Me.WindowState = FormWindowState.Minimized Then
            formXs = configdata(0)
            formYs = configdata(1)
        Else
            formXs = Me.Width
            formYs = Me.Height
            configdata(6) = 0
        End If


        '-----iniファイルに書き込み-----

        PutIni("FORM3", "formXs", formXs.ToString, iniFilePath)
        PutIni("FORM3", "formYs", formYs.ToString, iniFilePath)
        PutIni("FORM3", "formXc", formXc.ToString, iniFilePath)
        PutIni("FORM3", "formYc", formYc.ToString, iniFilePath)

        PutIni("FORM3", "columns0", DataGridView1.Columns(0).Width.ToString, iniFilePath)
        PutIni("FORM3", "kugiri", SplitContainer1.SplitterDistance.ToString, iniFilePath)
        ' Index 6 holds either the loaded string or the Integer set above, and it converts to
        ' String for PutIni.
        PutIni("FORM3", "maximization", configdata(6), iniFilePath)
        ' The current row is saved for the next opening, where Form3_Shown scrolls to it.
        Form1.selectedCellNoTP = DataGridView1.CurrentCell.RowIndex
        ' When Form1 runs in mode 3, closing this form ends the whole application after the
        ' settings are saved.
        If Form1.modeFLG = 3 Then
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' A click in column 1 opens tp(row+1).txt from the executable's folder with the program
    ''' Windows associates with .txt; a click in column 2 runs the two-step swap of two templates.
    ''' </summary>
    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click


        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            Process.Start(My.Application.Info.DirectoryPath & "\text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString & ".txt")
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            Select Case irekaeFlg

                Case 0
                    ' First click: remember the row's name and number and load its preview to
                    ' learn whether it is empty; the header text then asks for the second row.
                    henkousuruTenpureMei = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
                    henkousuruTenpureNo = DataGridView1.CurrentCell.RowIndex + 1

                    GetPreviewText(0)
                    If SelectedTP_Length = 0 Then
                        ikkaimeCell = 0
                    Else
                        ikkaimeCell = 1
                    End If
                    DataGridView1.Columns(2).HeaderText = "どれと？"
                    irekaeFlg = 1

                ' Second click: both files are read completely before either is written, so
                ' neither content is lost, then names and colors follow the contents.
                Case 1
                    GetPreviewText(0)
                    If SelectedTP_Length = 0 Then
                        nikaimeCell = 0
                    Else
                        nikaimeCell = 1
                    End If
                    Dim rfn1 As String = "text\tp" & henkousuruTenpureNo.ToString & ".txt"
                    Dim sr1 As New System.IO.StreamReader(rfn1, System.Text.Encoding.GetEncoding("Shift-JIS"))

                    Dim ikkaimeText As String
                    ikkaimeText = sr1.ReadToEnd()
                    sr1.Close()
                    Dim rfn2 As String = "text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString & ".txt"
                    Dim sr2 As New System.IO.StreamReader(rfn2, System.Text.Encoding.GetEncoding("Shift-JIS"))

                    Dim nikaimeText As String
                    nikaimeText = sr2.ReadToEnd()
                    sr2.Close()

                    ' Form1.txtNiHozon receives the path without ".txt" and the text to store.
                    Form1.txtNiHozon("text\tp" & henkousuruTenpureNo.ToString, nikaimeText)
                    Form1.txtNiHozon("text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString, ikkaimeText)
                    Dim ikkaimeMei As String = DataGridView1(0, henkousuruTenpureNo - 1).Value
                    ' A default-named row does not carry its old number to its new place. Example:
                    ' row 3 "テンプレ3" swapped with row 7 "挨拶" leaves row 3 as "挨拶" and row 7 as
                    ' "テンプレ7".
                    If DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value = "テンプレ" & ((DataGridView1.CurrentCell.RowIndex) + 1).ToString Then
                        DataGridView1(0, henkousuruTenpureNo - 1).Value = "テンプレ" & ((henkousuruTenpureNo))
                    Else
                        DataGridView1(0, henkousuruTenpureNo - 1).Value = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
                    End If
                    If ikkaimeMei = "テンプレ" & ((henkousuruTenpureNo)) Then
                        DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value = "テンプレ" & ((DataGridView1.CurrentCell.RowIndex) + 1).ToString
                    Else
                        DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value = henkousuruTenpureMei
                    End If

                    ' The clicked row now holds the first file's content, so its color follows
                    ' ikkaimeCell; the first row takes nikaimeCell.
                    If ikkaimeCell = 0 Then
                        DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Style.BackColor = Color.FromArgb(208, 208, 208)
                    Else
                        DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Style.BackColor = SystemColors.HighlightText
                    End If

                    If nikaimeCell = 0 Then
                        DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = Color.FromArgb(208, 208, 208)
                    Else
                        DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = SystemColors.HighlightText
                    End If

                    ' The header is restored and the flag reset, so the next column-2 click starts
                    ' a new swap.
                    DataGridView1.Columns(2).HeaderText = "入替"
                    irekaeFlg = 0
            End Select
            End If
    End Sub

    ''' <summary>
    ''' Moves the current template one row down.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TemplateIdou(0)
    End Sub
    ''' <summary>
    ''' Moves the current template one row up.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        TemplateIdou(1)

    End Sub

    ''' <summary>
    ''' Swaps the current template with the row below (mode 0) or above (any other mode): file
    ''' contents, names and gray state, then moves the current cell along so repeated presses keep
    ''' moving the same template.
    ''' </summary>
    Public Sub TemplateIdou(ByVal mode As Integer)
        '選択行のテンプレ名をコピー
        henkousuruTenpureMei = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
        henkousuruTenpureNo = DataGridView1.CurrentCell.RowIndex + 1
        If mode = 0 Then

            ' Bottom row cannot move down: with 20 rows, index 19 gives number 20, which is not
            ' below 20, so nothing happens. Mode 1 likewise stops at number 1.
            If henkousuruTenpureNo >= DataGridView1.Rows.Count Then
                Exit Sub
            End If
        Else
            If henkousuruTenpureNo = 1 Then
                Exit Sub
            End If
        End If




        '選択対象のファイルのテンプレート名を取得
        GetPreviewText(0)
        If SelectedTP_Length = 0 Then
            ikkaimeCell = 0
        Else
            ikkaimeCell = 1
        End If


        '対象のファイル内容を取得
        If mode = 0 Then
            GetPreviewText(1)
        Else
            GetPreviewText(-1)
        End If

        If SelectedTP_Length = 0 Then
            nikaimeCell = 0
        Else
            nikaimeCell = 1
        End If

        '-----ファイルをリネーム-----
        Dim rfn1 As String = "text\tp" & henkousuruTenpureNo.ToString & ".txt"
        Dim sr1 As New System.IO.StreamReader(rfn1, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim ikkaimeText As String
        ikkaimeText = sr1.ReadToEnd()
        sr1.Close()

        If mode = 0 Then
            rfn1 = "text\tp" & (henkousuruTenpureNo + 1).ToString & ".txt"
        Else
            rfn1 = "text\tp" & (henkousuruTenpureNo - 1).ToString & ".txt"

        End If
        Dim sr2 As New System.IO.StreamReader(rfn1, System.Text.Encoding.GetEncoding("Shift-JIS"))


        Dim nikaimeText As String
        nikaimeText = sr2.ReadToEnd()
        sr2.Close()

        Form1.txtNiHozon("text\tp" & henkousuruTenpureNo.ToString, nikaimeText)

        If mode = 0 Then
            Form1.txtNiHozon("text\tp" & ((henkousuruTenpureNo + 1)).ToString, ikkaimeText)
            '----テンプレート名を付け替え----

            If DataGridView1(0, henkousuruTenpureNo).Value = "テンプレ" & ((henkousuruTenpureNo + 1)).ToString Then

                DataGridView1(0, henkousuruTenpureNo - 1).Value = "テンプレ" & ((henkousuruTenpureNo))
            Else

                '2段目に空白のテンプレ1
                DataGridView1(0, henkousuruTenpureNo - 1).Value = DataGridView1(0, henkousuruTenpureNo).Value
            End If
            If henkousuruTenpureMei = "テンプレ" & ((henkousuruTenpureNo)) Then
                'その3
                'テンプレ3
                DataGridView1(0, henkousuruTenpureNo).Value = "テンプレ" & ((henkousuruTenpureNo + 1))
            Else
                'その1
                'テンプレ1
                DataGridView1(0, henkousuruTenpureNo).Value = henkousuruTenpureMei

            End If
        Else
            Form1.txtNiHozon("text\tp" & ((henkousuruTenpureNo - 1)).ToString, ikkaimeText)


            '----テンプレート名を付け替え----


            If DataGridView1(0, henkousuruTenpureNo - 2).Value = "テンプレ" & ((henkousuruTenpureNo - 1)).ToString Then

                DataGridView1(0, henkousuruTenpureNo - 1).Value = "テンプレ" & ((henkousuruTenpureNo))
            Else

                '2段目に空白のテンプレ1
                DataGridView1(0, henkousuruTenpureNo - 1).Value = DataGridView1(0, henkousuruTenpureNo - 2).Value
            End If
            If henkousuruTenpureMei = "テンプレ" & ((henkousuruTenpureNo)) Then
                'その3
                'テンプレ3

                DataGridView1(0, henkousuruTenpureNo - 2).Value = "テンプレ" & ((henkousuruTenpureNo - 1))
            Else
                'その1
                'テンプレ1
                DataGridView1(0, henkousuruTenpureNo - 2).Value = henkousuruTenpureMei

            End If
        End If

        '--------1段目セル背景二サイショクゾ--------
        If ikkaimeCell = 0 Then
            If mode = 0 Then
                DataGridView1(0, henkousuruTenpureNo).Style.BackColor = Color.FromArgb(208, 208, 208)
            Else
                DataGridView1(0, henkousuruTenpureNo - 2).Style.BackColor = Color.FromArgb(208, 208, 208)
            End If

        Else
            If mode = 0 Then
                DataGridView1(0, henkousuruTenpureNo).Style.BackColor = SystemColors.HighlightText
            Else
                DataGridView1(0, henkousuruTenpureNo - 2).Style.BackColor = SystemColors.HighlightText
            End If

        End If


        ' The current row now holds the neighbor's content, whose emptiness is in nikaimeCell;
        ' both modes color the same index.
        If nikaimeCell = 0 Then
            If mode = 0 Then
                DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = Color.FromArgb(208, 208, 208)
            Else
                DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = Color.FromArgb(208, 208, 208)
            End If

        Else

            If mode = 0 Then
                DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = SystemColors.HighlightText
            Else
                DataGridView1(0, henkousuruTenpureNo - 1).Style.BackColor = SystemColors.HighlightText
            End If

        End If

        DataGridView1.ClearSelection()

        If mode = 0 Then
            DataGridView1.CurrentCell = DataGridView1.Rows(henkousuruTenpureNo).Cells(0)
        Else
            DataGridView1.CurrentCell = DataGridView1.Rows(henkousuruTenpureNo - 2).Cells(0)

        End If

    End Sub
    ''' <summary>
    ''' Loads tp(row+1+kagen).txt into TextBox1 and records its length; kagen -1 or 1 reads the
    ''' neighbor row. With no current cell the path cannot be built and the method returns with
    ''' SelectedTP_Length unchanged.
    ''' </summary>
    Sub GetPreviewText(ByVal kagen As Integer)

        Dim sen As String
        Dim tpText As String
        Try
            sen = "text\tp" & ((DataGridView1.CurrentCell.RowIndex + 1 + kagen)).ToString & ".txt"

        Catch ex As Exception

            Exit Sub

        End Try

        ' Both branches read with Shift_JIS whatever the label says; a missing file raises an
        ' exception out of this method.
        If Form1.ToolStripLabel1.Text = "Shift_JIS" Then
            Dim sr7 As New System.IO.StreamReader(sen, System.Text.Encoding.GetEncoding("shift_jis"))
            tpText = sr7.ReadToEnd()
            TextBox1.Text = tpText
            sr7.Close()
        Else
            Dim sr7 As New System.IO.StreamReader(sen, System.Text.Encoding.GetEncoding("shift_jis"))
            tpText = sr7.ReadToEnd()
            TextBox1.Text = tpText
            sr7.Close()
        End If
        SelectedTP_Length = tpText.Length
    End Sub

    ''' <summary>
    ''' Double-clicking a cell's content inserts that template, the same as Enter.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.CellContentDoubleClick


        InsertTemplate()
    End Sub

    ''' <summary>
    ''' Only column 0 inserts. The 【name】 header line is dropped as in phraseInsert, and an empty
    ''' body is not sent to Form2.
    ''' </summary>
    Private Sub InsertTemplate()
        If DataGridView1.CurrentCell.ColumnIndex = 0 Then

            Dim fileID As String = "text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString & ".txt"
            ' ファイルを読み取る
            Dim linei As String
            Using sr1 As New System.IO.StreamReader(fileID, System.Text.Encoding.GetEncoding("Shift_JIS"))

                linei = sr1.ReadToEnd()
                Try
                    ' An empty file makes Remove(1) throw; the catch keeps linei empty, so the
                    ' check below skips the insert.
                    If linei.Remove(1).Contains("【") AndAlso linei.Contains("】") Then
                        Dim intPos19 As Integer = linei.IndexOf("】")
                        linei = linei.Remove(0, intPos19 + 3)
                    End If
                Catch ex As Exception

                End Try

                If Not String.IsNullOrEmpty(linei) Then
                    Form2.phrasei = linei

                    Form2.phraseInsert()
                End If

            End Using
            ' In mode 3 the title shows the inserted text, since then the template is used as
            ' copied text.
            If Form1.modeFLG = 3 Then

                Me.Text = "コピー→" & linei

            End If


        End If
    End Sub

    ''' <summary>
    ''' Reloads the preview for the new current row and marks it unchanged. When the grid has no
    ''' current cell, building the path throws and the preview is left as it was.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellChanged

        Dim sen As String
        Dim tpText As String
        Try

            sen = "text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString & ".txt"
        Catch ex As Exception

            Exit Sub

        End Try

        If Form1.ToolStripLabel1.Text = "Shift_JIS" Then
            Dim sr7 As New System.IO.StreamReader(sen, System.Text.Encoding.GetEncoding("shift_jis"))
            tpText = sr7.ReadToEnd()
            TextBox1.Text = tpText
            sr7.Close()
        Else
            Dim sr7 As New System.IO.StreamReader(sen, System.Text.Encoding.GetEncoding("shift_jis"))
            tpText = sr7.ReadToEnd()
            TextBox1.Text = tpText
            sr7.Close()
        End If
        ' Setting TextBox1.Text already fired TextChanged against the old currentText, which may
        ' have shown "(変更あり)"; updating currentText and the label here resets that.
        currentText = TextBox1.Text
        Label5.Text = "プレビュー"

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim newWin As New Form6
        ' While the main window is pinned on top (its menu item checked), the pin is released
        ' for the modal dialog and restored after it.
        If Form1.メインウィンドウを前面表示ToolStripMenuItem.Checked Then
            Form1.TopMost = False
            newWin.TopMost = True
        End If
        newWin.ShowDialog()
        ' A dialog shown modally is not disposed when it closes, so it is disposed here.
        newWin.Dispose()

        If Form1.メインウィンドウを前面表示ToolStripMenuItem.Checked Then
            Form1.TopMost = True
        End If
        ' Focus returns to the grid so keyboard shortcuts work again.
        DataGridView1.Select()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the grid: Enter inserts, F5 does what PictureBox3 does, F9 closes, F1
    ''' goes to Form1's text box, and F2 opens or brings up Form2.
    ''' </summary>
    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown


        If e.KeyCode = Keys.Enter Then

            InsertTemplate()

            ' Marking Enter handled stops the grid from moving to the next row after inserting.
            e.Handled = True
        End If

        If e.KeyCode = Keys.F5 Then
            Form1.labelrenewal = 2
            Form1.labelname()


        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()

        End If
        If e.KeyCode = Keys.F1 Then
            If Form1.WindowState = FormWindowState.Minimized Then
                Form1.WindowState = FormWindowState.Normal
            End If
            Form1.TextBox1.Focus()

        End If

        If e.KeyCode = Keys.F2 Then
            ' Form1.phrase "0" means Form2 has not been opened; it is shown with Form1 as owner
            ' and the flag set to "1". Otherwise Form2 is restored and its grid for the tab stored
            ' in Form1.phraseTab gets focus; a non-numeric tab text makes Integer.Parse throw.
            If Form1.phrase.Text = "0" Then

                Form2.Owner = Form1
                Form1.labelrenewal = 1
                Form1.labelname()
                Form2.Show()
                Form1.phrase.Text = "1"
            Else


                If Form2.WindowState = FormWindowState.Minimized Then
                    Form2.WindowState = FormWindowState.Normal
                End If
                Form2.TabControl1.SelectedIndex = Integer.Parse(Form1.phraseTab.Text)

                If Integer.Parse(Form1.phraseTab.Text) = 0 Then
                    Form2.DataGridView1.Focus()
                    Form2.DataGridView1.Select()

                Else

                    Form2.DataGridView2.Focus()
                    Form2.DataGridView2.Select()

                End If


            End If


        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click, Label6.Click
        Form1.labelrenewal = 2
        Form1.labelname()
        DataGridView1.Focus()

    End Sub

    ''' <summary>
    ''' Draws the 1-based row number, which is also the tp file number, right-aligned and vertically
    ''' centered, 4 pixels in from the header's right edge.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Dim rect As New Rectangle(e.RowBounds.Location.X, e.RowBounds.Location.Y, DataGridView1.RowHeadersWidth - 4,
    DataGridView1.Rows(e.RowIndex).Height)
        TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(),
           DataGridView1.RowHeadersDefaultCellStyle.Font, rect,
           DataGridView1.RowHeadersDefaultCellStyle.ForeColor,
           TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
    End Sub

    ''' <summary>
    ''' The help text describes the 【name】 first-line form that F3Uwagakihozon reads names from and
    ''' that insertion strips.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        MessageBox.Show("【複数行テンプレートの挿入】" & vbCrLf & "◆挿入したい複数行テンプレート名をダブルクリックして下さい。" & vbCrLf & "(もしくは選択⇒ENTERキー)" & vbCrLf & "選択したテンプレートがテキストボックス内に挿入されます。" & vbCrLf & vbCrLf & "◆複数行テンプレートを編集したい場合は、［編集］ボタンを押してください。" & vbCrLf & "※その際、一行目を「【テンプレート名】」の形にしておくと、" & vbCrLf & "　テンプレ名列に上記テンプレート名部分が表示されます。" & vbCrLf & vbCrLf & "◆宛先など、あとで書き換えたい箇所は「■」にしておくと便利です。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        F3Uwagakihozon()
    End Sub

    ''' <summary>
    ''' Saves the preview text into the current row's file, marks it unchanged, and renames the row
    ''' from a 【name】 first line. Example: "【挨拶】" then CRLF, then body: LastIndexOf gives 3 and
    ''' Substring(1, 2) gives "挨拶".
    ''' </summary>
    Private Sub F3Uwagakihozon()
        Form1.txtNiHozon("text\tp" & (DataGridView1.CurrentCell.RowIndex + 1).ToString, TextBox1.Text)
        currentText = TextBox1.Text
        Label5.Text = "プレビュー"
        Dim first_line As String = ""
        Dim sof As Integer = 0
        Dim r4 As String = ""
        first_line = TextBox1.Text
        If Not first_line = "" Then
            If first_line.Contains(vbCrLf) Then
                first_line = first_line.Substring(0, first_line.IndexOf(vbCrLf)).Replace(vbCrLf, "")
            End If


        End If
        Try

            ' Without a leading 【 and a closing 】 on the first line, the row gets the default
            ' name; empty text makes Remove(1) throw and the catch gives the default name too.
            If first_line.Remove(1).Contains("【") And Not (first_line.LastIndexOf("】") = -1) Then

                sof = first_line.LastIndexOf("】")
                r4 = first_line.Substring(1, sof - 1)
            Else

                r4 = "テンプレ" & ((DataGridView1.CurrentCell.RowIndex + 1))

            End If
        Catch ex As Exception
            r4 = "テンプレ" & ((DataGridView1.CurrentCell.RowIndex + 1))

        End Try

        DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value = r4

        ' Empty text grays the row, so TpNameNoRenewal will later renumber its default name.
        If first_line = "" Then

            DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Style.BackColor = Color.FromArgb(208, 208, 208)
        Else
            DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Style.BackColor = SystemColors.HighlightText
        End If
    End Sub

    ''' <summary>
    ''' Shows "(変更あり)" whenever the preview differs from the text last loaded or saved.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text = currentText Then

            Label5.Text = "プレビュー"

        Else
            Label5.Text = "プレビュー(変更あり)"

        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox1.Clear()
    End Sub

    ' Enter puts in CRLF, as Windows does; Mono's TextBox would put in a lone LF.
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = vbCr Then
            TextBox1.SelectedText = vbCrLf
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+A selects all, Ctrl+S saves like Button5, and Ctrl+Down and Ctrl+Up jump between line
    ''' ends.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()
        End If

        If e.KeyCode = Keys.S AndAlso e.Control Then
            F3Uwagakihozon()
        End If

        ' Moves the caret to the end of its line, or from a line end to the end of the next line.
        ' With "ab" CRLF "cd" CRLF "ef" and the caret at 0: IndexOf gives 2, caret 2; next press
        ' IndexOf gives 0, intPos 4, then 2, caret 6; next press finds no CRLF and sends END.
        If e.KeyCode = Keys.Down AndAlso e.Control Then
            TextBox1.SelectionLength = 0
            Dim intPos As Integer = TextBox1.SelectionStart
            Dim strSearchEndToString = Me.TextBox1.Text.Substring(intPos)
            Dim s As String = ""
            ' s is a String, so the Integer from IndexOf is converted and compared against "0" and
            ' "-1".
            s = strSearchEndToString.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
            If Not (s = "0") Then

                If s = "-1" Then
                    '最後の行ならEND
                    SendKeys.SendWait("{END}")
                Else
                    TextBox1.SelectionStart = intPos + Int32.Parse(s)
                End If
            Else
                'まだ次がある場合
                intPos = intPos + 2
                If intPos > TextBox1.Text.Length Then

                Else
                    s = TextBox1.Text.Substring(intPos).IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
                    If s = "-1" Then
                        '最後の行ならEND
                        SendKeys.SendWait("{END}")
                    Else
                        TextBox1.SelectionStart = intPos + Int32.Parse(s)
                    End If

                End If

            End If
            TextBox1.Focus()
            TextBox1.ScrollToCaret()

        End If


        ' Puts the caret at the CRLF before it, the end of the previous line: in the example above
        ' caret 6 goes to 2; at 2 nothing precedes, so the caret stays.
        If e.KeyCode = Keys.Up AndAlso e.Control Then
            TextBox1.SelectionLength = 0
            Dim intPos As Integer = TextBox1.SelectionStart
            Dim strSearchEndToString = Me.TextBox1.Text.Substring(0, intPos)
            Dim s As String = ""

            s = strSearchEndToString.LastIndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
            If Not (s = "-1") Then
                TextBox1.SelectionStart = Int32.Parse(s)
                TextBox1.Focus()
                TextBox1.ScrollToCaret()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts an empty template above the current row and shifts the files down to keep row r
    ''' mapped to tp(r+1).
    ''' </summary>
    Private Sub 行追加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行追加ToolStripMenuItem.Click

        Dim temptext2 As String = TextBox1.Text

        ' The current cell stays on its row, which the insert pushes down one, so RowIndex - 1 is
        ' the new row. Example: current index 4 becomes 5, and new index 4 is named "テンプレ5" for
        ' tp5.
        DataGridView1.Rows.Insert(DataGridView1.CurrentCell.RowIndex)
        DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Value = "テンプレ" & DataGridView1.CurrentCell.RowIndex
        DataGridView1(1, DataGridView1.CurrentCell.RowIndex - 1).Value = "編集"
        DataGridView1(2, DataGridView1.CurrentCell.RowIndex - 1).Value = "入替"
        DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Style.BackColor = Color.FromArgb(208, 208, 208)
        Form1.tenpuresuu.Text = Form1.tenpuresuu.Text + 1
        ' Renames run from the highest number down, since File.Move fails when the target exists.
        ' With 20 templates and the insert at index 4, the count becomes 21 and tp20→tp21 down to
        ' tp5→tp6 run, then tp5 is created empty.
        For i As Integer = Form1.tenpuresuu.Text To DataGridView1.CurrentCell.RowIndex + 1 Step -1
            Try
                System.IO.File.Move(IO.Path.Combine("text", "tp" & (i - 1).ToString & ".txt"), IO.Path.Combine("text", "tp" & i.ToString & ".txt"))

            Catch ex As Exception
            End Try
        Next

        Dim mkfl As New System.IO.StreamWriter("text\tp" & (DataGridView1.CurrentCell.RowIndex).ToString & ".txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
        mkfl.Write("")
        mkfl.Close()
        TpNameNoRenewal()

        ' Puts back the preview text from before the insert, overriding any reload caused by the
        ' current-cell change.
        TextBox1.Text = temptext2
    End Sub

    Private Sub 行削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItem.Click
        ' The removed index is kept, since deleting the last row moves the current cell up.
        Dim sakujoRow As Integer = DataGridView1.CurrentCell.RowIndex
        ' The row goes first so the grid already has its final row count when the names are
        ' renumbered below.
        DataGridView1.Rows.RemoveAt(sakujoRow)

        Form1.tenpuresuu.Text = Form1.tenpuresuu.Text - 1

        Try
            System.IO.File.Delete(IO.Path.Combine("text", "tp" & (sakujoRow + 1).ToString & ".txt"))

        Catch ex As Exception
        End Try
        ' Files shift from the lowest number up. Example: deleting row index 4 of 20 sets the
        ' count to 19, deletes tp5, then moves tp6→tp5 up to tp20→tp19.
        For i As Integer = sakujoRow + 1 To Form1.tenpuresuu.Text
            '消した行目のファイルの次の行を前の行にリネーム
            Try
                System.IO.File.Move(IO.Path.Combine("text", "tp" & (i + 1).ToString & ".txt"), IO.Path.Combine("text", "tp" & i.ToString & ".txt"))
            Catch ex As Exception
            End Try

        Next
        TpNameNoRenewal()
    End Sub

    ''' <summary>
    ''' Renumbers default names from the current row to the end, changing only gray (empty) rows;
    ''' rows with their own names keep them.
    ''' </summary>
    Private Sub TpNameNoRenewal()
        For r = DataGridView1.CurrentCell.RowIndex To DataGridView1.Rows.Count - 1
            If DataGridView1(0, r).Style.BackColor = Color.FromArgb(208, 208, 208) Then

                DataGridView1(0, r).Value = "テンプレ" & (r + 1).ToString
            End If

        Next
    End Sub
End Class
