' Stand-in for the maker's separate continuous-beam span analysis program (frmSpanAnalysis) that
' frmMain's continuous-beam button opens: a plain window with the members the caller sets.
Option Strict Off
Option Explicit On

Public Class frmSpanAnalysis
    Inherits frmSeparateProgram

    Public Property CallingForm As System.Windows.Forms.Form
    Public Property IsCalledFromExe As Boolean
    Public Property Units As String = "SI"
    Public WithEvents fraUnits As New System.Windows.Forms.GroupBox With {.Text = "Units", .Dock = DockStyle.Bottom, .Height = 40}
    ' Without the analysis there is no moment or shear to hand back, so the buttons stay disabled.
    Public WithEvents cmdUseMomentValue As New System.Windows.Forms.Button With {.Text = "Use moment value", .Dock = DockStyle.Bottom, .Enabled = False, .Visible = False}
    Public WithEvents cmdUseShearValue As New System.Windows.Forms.Button With {.Text = "Use shear value", .Dock = DockStyle.Bottom, .Enabled = False, .Visible = False}

    Public Sub New()
        Me.Controls.AddRange({fraUnits, cmdUseMomentValue, cmdUseShearValue})
        Me.Text = "Continuous beam span analysis"
        ShowHandedValues(Me.Text)
    End Sub

End Class
