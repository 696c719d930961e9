' Builds the joints form and holds private defaults for its settings. The constructor marks the
' form as initialising while the designer setup runs, and Dispose releases the designer components
' before the base form.
Option Strict On
Option Explicit On


Imports System.ComponentModel
Imports System.Math

Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    Private mJointType As String = "Y"
    Private mApplyTYChordshear As Boolean = False
    Private mGammaM5 As Single = 1.0
    Private mRegisteredUser As String = "J Doe"
    Private mCalcDetails As String = ""
    ''' <summary>
    ''' Determines if the printed form is allowed
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsPrintAllowed As Boolean = False
    Private mcvP As Double = 0.001
    Private mcvM As Double = 0.000001

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The flag is True only while InitializeComponent runs and is reset to False afterwards.
        mIsInitialising = True
        InitializeComponent()
        mIsInitialising = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Inside Finally, the base form is disposed even if disposing the components container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
