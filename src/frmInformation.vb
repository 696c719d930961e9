''' <summary>
''' A plain text window, the same as frmCodeData: the caller puts the text in txtInformation.
''' </summary>
Public Class frmInformation
    Inherits frmCodeData

    Public Sub New()
        MyBase.New()
        Me.Name = "frmInformation"
        Me.Text = "Information"
    End Sub

    Public ReadOnly Property txtInformation() As TextBox
        Get
            Return txtData
        End Get
    End Property

End Class
