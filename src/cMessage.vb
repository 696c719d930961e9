''' <summary>
''' Wraps one text message in a public field, visible only within this assembly.
''' </summary>
Friend Class cMessage
    Public Message As String

End Class
