' Declares the form's option fields with their starting values and its symbol strings, builds the
' designer controls in the constructor, and disposes them.
Option Explicit On
Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mPhiNonstandard As Boolean = False
    Private mOmegaNonstandard As Boolean = False
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False
    Private mUseCheckPointsTable As Boolean = True

    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "ø"
    Private mchrtau As String = "τ"
    Private mchrSigma As String = "σ"
    Private mchrSigmaU As String = "Σ"
    Private mchrTheta As String = "Ɵ"
    Private mchrAlpha As String = "α"
    Private mchrLambda As String = "λ"
    Private mchrBar As String = "¯"
    ''' <summary>
    ''' Holds the same two characters as mchrLambda followed by mchrBar.
    ''' </summary>
    Private mchrLamBar As String = "λ¯"

    ''' <summary>
    ''' InitializeComponent must run first, because the controls do not exist until it has.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally, so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
