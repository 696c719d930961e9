''' <summary>
''' A plain holder carrying one public, writable message string.
''' </summary>
Public Class cMessageJoint
	Public Message As String
End Class
