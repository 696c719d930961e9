''' <summary>
''' Groups a text description, a Double value and a reference string as settable properties.
''' </summary>
Friend Class cInteractionRatio
    Public Property Description As String
    Public Property Value As Double
    Public Property Reference As String
End Class
