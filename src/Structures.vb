''' <summary>
''' A point as GetCaretPos fills it: the caret position in client coordinates.
''' </summary>
Public Structure POINTAPI
    Public x As Integer
    Public y As Integer
End Structure

''' <summary>
''' One undo entry: the text and the selection at that moment.
''' </summary>
Public Structure UnDn
    Public uText As String
    Public uSelstart As Integer
    Public uSellength As Integer
End Structure
