''' <summary>
''' A plain text window: the caller puts the text in txtData.
''' </summary>
Public Class frmCodeData

End Class
