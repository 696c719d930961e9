Partial Public Class frmAngleMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Programme constants"

    ''' <summary>
    ''' All start False: no user yield strength, no Annex BB, not yet checked.
    ''' </summary>
    Dim mIsUserFy As Boolean = False
    Dim mIsAnnexBB As Boolean = False
    Dim mIsCodeChecked As Boolean = False

#End Region

#Region "Character constants"

    Dim mTitle As String = "Single angles - BS EN 1993-1-1 "

    ''' <summary>
    ''' This is Latin small gamma U+0263, not Greek U+03B3, so it won't equal a Greek gamma.
    ''' </summary>
    Dim mchrGamma As String = "ɣ"
    Dim mchrLambda As String = "λ"
    Dim mchrOmega As String = "Ω"
    Dim mchrDelta As String = "Δ"
    Dim mchrTheta As String = "Ɵ"
    Dim mchrBeta As String = "β"
    Dim mchrAlpha As String = "α"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally still disposes the base form if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
