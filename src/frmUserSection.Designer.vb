<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserSection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fraShape = New System.Windows.Forms.GroupBox()
        Me.optShape_I = New System.Windows.Forms.RadioButton()
        Me.optShape_C = New System.Windows.Forms.RadioButton()
        Me.optShape_RHS = New System.Windows.Forms.RadioButton()
        Me.optShape_CHS = New System.Windows.Forms.RadioButton()
        Me.fraUnits = New System.Windows.Forms.GroupBox()
        Me.optUnits_mm = New System.Windows.Forms.RadioButton()
        Me.optUnits_in = New System.Windows.Forms.RadioButton()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblD = New System.Windows.Forms.Label()
        Me.txtD = New System.Windows.Forms.TextBox()
        Me.lblB1 = New System.Windows.Forms.Label()
        Me.txtB1 = New System.Windows.Forms.TextBox()
        Me.lblT1 = New System.Windows.Forms.Label()
        Me.txtT1 = New System.Windows.Forms.TextBox()
        Me.lblB2 = New System.Windows.Forms.Label()
        Me.txtB2 = New System.Windows.Forms.TextBox()
        Me.lblT2 = New System.Windows.Forms.Label()
        Me.txtT2 = New System.Windows.Forms.TextBox()
        Me.lblTw = New System.Windows.Forms.Label()
        Me.txtTw = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraShape.SuspendLayout()
        Me.fraUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraShape
        '
        Me.fraShape.Name = "fraShape"
        Me.fraShape.Text = "Shape"
        Me.fraShape.Location = New System.Drawing.Point(12, 12)
        Me.fraShape.Size = New System.Drawing.Size(140, 130)
        '
        'optShape_I
        '
        Me.optShape_I.Name = "optShape_I"
        Me.optShape_I.Text = "I section"
        Me.optShape_I.Location = New System.Drawing.Point(12, 22)
        Me.optShape_I.Size = New System.Drawing.Size(110, 22)
        Me.fraShape.Controls.Add(Me.optShape_I)
        '
        'optShape_C
        '
        Me.optShape_C.Name = "optShape_C"
        Me.optShape_C.Text = "Channel"
        Me.optShape_C.Location = New System.Drawing.Point(12, 47)
        Me.optShape_C.Size = New System.Drawing.Size(110, 22)
        Me.fraShape.Controls.Add(Me.optShape_C)
        '
        'optShape_RHS
        '
        Me.optShape_RHS.Name = "optShape_RHS"
        Me.optShape_RHS.Text = "RHS"
        Me.optShape_RHS.Location = New System.Drawing.Point(12, 72)
        Me.optShape_RHS.Size = New System.Drawing.Size(110, 22)
        Me.fraShape.Controls.Add(Me.optShape_RHS)
        '
        'optShape_CHS
        '
        Me.optShape_CHS.Name = "optShape_CHS"
        Me.optShape_CHS.Text = "CHS"
        Me.optShape_CHS.Location = New System.Drawing.Point(12, 97)
        Me.optShape_CHS.Size = New System.Drawing.Size(110, 22)
        Me.fraShape.Controls.Add(Me.optShape_CHS)
        '
        'fraUnits
        '
        Me.fraUnits.Name = "fraUnits"
        Me.fraUnits.Text = "Units"
        Me.fraUnits.Location = New System.Drawing.Point(12, 150)
        Me.fraUnits.Size = New System.Drawing.Size(140, 80)
        '
        'optUnits_mm
        '
        Me.optUnits_mm.Name = "optUnits_mm"
        Me.optUnits_mm.Text = "mm"
        Me.optUnits_mm.Location = New System.Drawing.Point(12, 22)
        Me.optUnits_mm.Size = New System.Drawing.Size(110, 22)
        Me.fraUnits.Controls.Add(Me.optUnits_mm)
        '
        'optUnits_in
        '
        Me.optUnits_in.Name = "optUnits_in"
        Me.optUnits_in.Text = "inch"
        Me.optUnits_in.Location = New System.Drawing.Point(12, 47)
        Me.optUnits_in.Size = New System.Drawing.Size(110, 22)
        Me.fraUnits.Controls.Add(Me.optUnits_in)
        '
        'lblDescription
        '
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Location = New System.Drawing.Point(170, 15)
        Me.lblDescription.Size = New System.Drawing.Size(100, 20)
        '
        'txtDescription
        '
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Location = New System.Drawing.Point(280, 12)
        Me.txtDescription.Size = New System.Drawing.Size(160, 22)
        '
        'lblD
        '
        Me.lblD.Name = "lblD"
        Me.lblD.Text = "Depth D"
        Me.lblD.Location = New System.Drawing.Point(170, 48)
        Me.lblD.Size = New System.Drawing.Size(110, 20)
        '
        'txtD
        '
        Me.txtD.Name = "txtD"
        Me.txtD.Location = New System.Drawing.Point(280, 45)
        Me.txtD.Size = New System.Drawing.Size(80, 22)
        '
        'lblB1
        '
        Me.lblB1.Name = "lblB1"
        Me.lblB1.Text = "Top flange B"
        Me.lblB1.Location = New System.Drawing.Point(170, 76)
        Me.lblB1.Size = New System.Drawing.Size(110, 20)
        '
        'txtB1
        '
        Me.txtB1.Name = "txtB1"
        Me.txtB1.Location = New System.Drawing.Point(280, 73)
        Me.txtB1.Size = New System.Drawing.Size(80, 22)
        '
        'lblT1
        '
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Text = "Top flange T"
        Me.lblT1.Location = New System.Drawing.Point(170, 104)
        Me.lblT1.Size = New System.Drawing.Size(110, 20)
        '
        'txtT1
        '
        Me.txtT1.Name = "txtT1"
        Me.txtT1.Location = New System.Drawing.Point(280, 101)
        Me.txtT1.Size = New System.Drawing.Size(80, 22)
        '
        'lblB2
        '
        Me.lblB2.Name = "lblB2"
        Me.lblB2.Text = "Bottom flange B"
        Me.lblB2.Location = New System.Drawing.Point(170, 132)
        Me.lblB2.Size = New System.Drawing.Size(110, 20)
        '
        'txtB2
        '
        Me.txtB2.Name = "txtB2"
        Me.txtB2.Location = New System.Drawing.Point(280, 129)
        Me.txtB2.Size = New System.Drawing.Size(80, 22)
        '
        'lblT2
        '
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Text = "Bottom flange T"
        Me.lblT2.Location = New System.Drawing.Point(170, 160)
        Me.lblT2.Size = New System.Drawing.Size(110, 20)
        '
        'txtT2
        '
        Me.txtT2.Name = "txtT2"
        Me.txtT2.Location = New System.Drawing.Point(280, 157)
        Me.txtT2.Size = New System.Drawing.Size(80, 22)
        '
        'lblTw
        '
        Me.lblTw.Name = "lblTw"
        Me.lblTw.Text = "Web tw"
        Me.lblTw.Location = New System.Drawing.Point(170, 188)
        Me.lblTw.Size = New System.Drawing.Size(110, 20)
        '
        'txtTw
        '
        Me.txtTw.Name = "txtTw"
        Me.txtTw.Location = New System.Drawing.Point(280, 185)
        Me.txtTw.Size = New System.Drawing.Size(80, 22)
        '
        'cmdOK
        '
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Text = "OK"
        Me.cmdOK.Location = New System.Drawing.Point(280, 220)
        Me.cmdOK.Size = New System.Drawing.Size(75, 27)
        '
        'cmdCancel
        '
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Location = New System.Drawing.Point(365, 220)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 27)
        '
        'frmUserSection
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(455, 260)
        Me.Controls.Add(Me.fraShape)
        Me.Controls.Add(Me.fraUnits)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblD)
        Me.Controls.Add(Me.txtD)
        Me.Controls.Add(Me.lblB1)
        Me.Controls.Add(Me.txtB1)
        Me.Controls.Add(Me.lblT1)
        Me.Controls.Add(Me.txtT1)
        Me.Controls.Add(Me.lblB2)
        Me.Controls.Add(Me.txtB2)
        Me.Controls.Add(Me.lblT2)
        Me.Controls.Add(Me.txtT2)
        Me.Controls.Add(Me.lblTw)
        Me.Controls.Add(Me.txtTw)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserSection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User section"
        Me.fraShape.ResumeLayout(False)
        Me.fraUnits.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents fraShape As System.Windows.Forms.GroupBox
    Friend WithEvents optShape_I As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_C As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_RHS As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_CHS As System.Windows.Forms.RadioButton
    Friend WithEvents fraUnits As System.Windows.Forms.GroupBox
    Friend WithEvents optUnits_mm As System.Windows.Forms.RadioButton
    Friend WithEvents optUnits_in As System.Windows.Forms.RadioButton
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents txtD As System.Windows.Forms.TextBox
    Friend WithEvents lblB1 As System.Windows.Forms.Label
    Friend WithEvents txtB1 As System.Windows.Forms.TextBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents txtT1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB2 As System.Windows.Forms.Label
    Friend WithEvents txtB2 As System.Windows.Forms.TextBox
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents txtT2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTw As System.Windows.Forms.Label
    Friend WithEvents txtTw As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

End Class
