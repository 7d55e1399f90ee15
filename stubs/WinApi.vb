' Stand-in for the Windows API calls of the program (KERNEL32 GetPrivateProfileStringA and
' WritePrivateProfileStringA, USER32 SendMessage and GetCaretPos), which this machine does not
' have. libsyvebexwin.so exports those entry points and hands each call to this class.
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms

Namespace SyvebexStubs

    Public Class WinApi

        Private Shared ReadOnly sjis As Encoding = Encoding.GetEncoding("shift_jis")

        ' Backslashes in the program's paths are folder separators.
        Private Shared Function LocalPath(ByVal fileName As String) As String
            Return fileName.Replace("\"c, "/"c)
        End Function

        Private Shared Function SectionOf(ByVal line As String) As String
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then Return t.Substring(1, t.Length - 2).Trim()
            Return Nothing
        End Function

        Private Shared Function KeyOf(ByVal line As String) As String
            Dim eq As Integer = line.IndexOf("="c)
            If eq < 0 OrElse line.TrimStart().StartsWith(";") Then Return Nothing
            Return line.Substring(0, eq).Trim()
        End Function

        ' Finds the line of the key in the section (-1 when missing) and the line after the
        ' section's last non-blank line (-1 when the section is missing). Names match in any case.
        Private Shared Sub Locate(ByVal lines As List(Of String), ByVal appName As String, ByVal keyName As String, ByRef keyLine As Integer, ByRef sectionEnd As Integer)
            keyLine = -1
            sectionEnd = -1
            Dim inSection As Boolean = False
            For i As Integer = 0 To lines.Count - 1
                Dim sec As String = SectionOf(lines(i))
                If sec IsNot Nothing Then
                    inSection = String.Equals(sec, appName, StringComparison.OrdinalIgnoreCase)
                    If inSection Then sectionEnd = i + 1
                ElseIf inSection Then
                    If lines(i).Trim() <> "" Then sectionEnd = i + 1
                    Dim key As String = KeyOf(lines(i))
                    If keyLine < 0 AndAlso key IsNot Nothing AndAlso String.Equals(key, keyName, StringComparison.OrdinalIgnoreCase) Then keyLine = i
                End If
            Next
        End Sub

        Private Shared Function ReadLines(ByVal path As String) As List(Of String)
            If Not File.Exists(path) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(path, sjis))
        End Function

        ' The value of the key with surrounding blanks and one pair of matching quotes removed, or
        ' the default when the file, section or key is missing.
        Public Shared Function GetPrivateProfileString(ByVal appName As String, ByVal keyName As String, ByVal defaultValue As String, ByVal fileName As String) As String
            Dim lines As List(Of String) = ReadLines(LocalPath(fileName))
            Dim keyLine, sectionEnd As Integer
            Locate(lines, appName, keyName, keyLine, sectionEnd)
            If keyLine < 0 Then Return If(defaultValue, "").TrimEnd()
            Dim value As String = lines(keyLine).Substring(lines(keyLine).IndexOf("="c) + 1).Trim()
            If value.Length >= 2 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then
                value = value.Substring(1, value.Length - 2)
            End If
            Return value
        End Function

        ' Replaces the key's line in place, or adds the key at the end of its section, or the
        ' section at the end of the file; the file is created when missing.
        Public Shared Function WritePrivateProfileString(ByVal appName As String, ByVal keyName As String, ByVal value As String, ByVal fileName As String) As Integer
            Dim path As String = LocalPath(fileName)
            Dim lines As List(Of String) = ReadLines(path)
            Dim keyLine, sectionEnd As Integer
            Locate(lines, appName, keyName, keyLine, sectionEnd)
            Dim newLine As String = keyName & "=" & value
            If keyLine >= 0 Then
                lines(keyLine) = newLine
            ElseIf sectionEnd >= 0 Then
                lines.Insert(sectionEnd, newLine)
            Else
                lines.Add("[" & appName & "]")
                lines.Add(newLine)
            End If
            Try
                File.WriteAllText(path, String.Join(vbCrLf, lines) & vbCrLf, sjis)
            Catch ex As IOException
                Return 0
            End Try
            Return 1
        End Function

        Private Const EM_LINEINDEX As Integer = &HBB
        Private Const EM_LINEFROMCHAR As Integer = &HC9
        Private Const EM_GETFIRSTVISIBLELINE As Integer = &HCE

        ' Lines count from 0; line n starts after the n-th line break.
        Private Shared Function LineFromChar(ByVal text As String, ByVal index As Integer) As Integer
            Dim line As Integer = 0
            For i As Integer = 0 To Math.Min(index, text.Length) - 1
                If text(i) = vbLf Then line += 1
            Next
            Return line
        End Function

        Private Shared Function LineIndex(ByVal text As String, ByVal line As Integer) As Integer
            Dim start As Integer = 0
            For n As Integer = 1 To line
                start = text.IndexOf(vbLf, start)
                If start < 0 Then Return -1
                start += 1
            Next
            Return start
        End Function

        ' Mono's text box keeps how far it is scrolled in its document's ViewPortX and ViewPortY.
        ' Its GetCharIndexFromPosition takes document coordinates, and its GetPositionFromCharIndex
        ' adds that offset where Windows subtracts it.
        Private Shared Function ScrollOffset(ByVal box As TextBoxBase) As Drawing.Point
            Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim document As Object = GetType(TextBoxBase).GetField("document", Members).GetValue(box)
            Return New Drawing.Point(CInt(document.GetType().GetProperty("ViewPortX", Members).GetValue(document, Nothing)),
                                     CInt(document.GetType().GetProperty("ViewPortY", Members).GetValue(document, Nothing)))
        End Function

        ' The edit-control answers of the text box with this handle, as Windows gives them.
        Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
            Dim box As TextBoxBase = TryCast(Control.FromHandle(hWnd), TextBoxBase)
            If box Is Nothing Then Return 0
            Select Case msg
                Case EM_LINEFROMCHAR
                    Return LineFromChar(box.Text, If(wParam = -1, box.SelectionStart, wParam))
                Case EM_LINEINDEX
                    Return LineIndex(box.Text, If(wParam = -1, LineFromChar(box.Text, box.SelectionStart), wParam))
                Case EM_GETFIRSTVISIBLELINE
                    ' Mono scrolls by pixels: the line whose top is nearest the top of the box.
                    Return LineFromChar(box.Text, box.GetCharIndexFromPosition(New Drawing.Point(1, box.Font.Height \ 2 + ScrollOffset(box).Y)))
            End Select
            Return 0
        End Function

        ' The caret position of the focused text box, in its client pixels.
        Public Shared Function GetCaretPos(ByRef x As Integer, ByRef y As Integer) As Integer
            For Each f As Form In Application.OpenForms
                Dim c As Control = f
                Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                    c = CType(c, ContainerControl).ActiveControl
                Loop
                Dim box As TextBoxBase = TryCast(c, TextBoxBase)
                If box IsNot Nothing AndAlso box.Focused Then
                    Dim p As Drawing.Point = box.GetPositionFromCharIndex(box.SelectionStart)
                    Dim offset As Drawing.Point = ScrollOffset(box)
                    x = p.X - 2 * offset.X
                    y = p.Y - 2 * offset.Y
                    Return 1
                End If
            Next
            Return 0
        End Function
    End Class

End Namespace
