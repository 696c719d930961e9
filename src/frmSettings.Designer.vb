<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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

    Friend WithEvents lblGammaM0 As System.Windows.Forms.Label
    Friend WithEvents txtGammaM0 As System.Windows.Forms.TextBox
    Friend WithEvents lblGammaM1 As System.Windows.Forms.Label
    Friend WithEvents txtGammaM1 As System.Windows.Forms.TextBox
    Friend WithEvents lblGammaM5 As System.Windows.Forms.Label
    Friend WithEvents txtGammaM5 As System.Windows.Forms.TextBox
    Friend WithEvents lblNeta As System.Windows.Forms.Label
    Friend WithEvents txtNeta As System.Windows.Forms.TextBox
    Friend WithEvents lblaLT_a As System.Windows.Forms.Label
    Friend WithEvents txtaLT_a As System.Windows.Forms.TextBox
    Friend WithEvents lblaLT_b As System.Windows.Forms.Label
    Friend WithEvents txtaLT_b As System.Windows.Forms.TextBox
    Friend WithEvents lblaLT_c As System.Windows.Forms.Label
    Friend WithEvents txtaLT_c As System.Windows.Forms.TextBox
    Friend WithEvents lblaLT_d As System.Windows.Forms.Label
    Friend WithEvents txtaLT_d As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblGammaM0 = New System.Windows.Forms.Label()
        Me.txtGammaM0 = New System.Windows.Forms.TextBox()
        Me.lblGammaM1 = New System.Windows.Forms.Label()
        Me.txtGammaM1 = New System.Windows.Forms.TextBox()
        Me.lblGammaM5 = New System.Windows.Forms.Label()
        Me.txtGammaM5 = New System.Windows.Forms.TextBox()
        Me.lblNeta = New System.Windows.Forms.Label()
        Me.txtNeta = New System.Windows.Forms.TextBox()
        Me.lblaLT_a = New System.Windows.Forms.Label()
        Me.txtaLT_a = New System.Windows.Forms.TextBox()
        Me.lblaLT_b = New System.Windows.Forms.Label()
        Me.txtaLT_b = New System.Windows.Forms.TextBox()
        Me.lblaLT_c = New System.Windows.Forms.Label()
        Me.txtaLT_c = New System.Windows.Forms.TextBox()
        Me.lblaLT_d = New System.Windows.Forms.Label()
        Me.txtaLT_d = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblGammaM0
        '
        Me.lblGammaM0.Location = New System.Drawing.Point(12, 15)
        Me.lblGammaM0.Name = "lblGammaM0"
        Me.lblGammaM0.Size = New System.Drawing.Size(160, 20)
        Me.lblGammaM0.Text = "γM0  cross-sections"
        '
        'txtGammaM0
        '
        Me.txtGammaM0.Location = New System.Drawing.Point(180, 12)
        Me.txtGammaM0.Name = "txtGammaM0"
        Me.txtGammaM0.Size = New System.Drawing.Size(70, 22)
        Me.txtGammaM0.TabIndex = 0
        '
        'lblGammaM1
        '
        Me.lblGammaM1.Location = New System.Drawing.Point(12, 45)
        Me.lblGammaM1.Name = "lblGammaM1"
        Me.lblGammaM1.Size = New System.Drawing.Size(160, 20)
        Me.lblGammaM1.Text = "γM1  member buckling"
        '
        'txtGammaM1
        '
        Me.txtGammaM1.Location = New System.Drawing.Point(180, 42)
        Me.txtGammaM1.Name = "txtGammaM1"
        Me.txtGammaM1.Size = New System.Drawing.Size(70, 22)
        Me.txtGammaM1.TabIndex = 1
        '
        'lblGammaM5
        '
        Me.lblGammaM5.Location = New System.Drawing.Point(12, 75)
        Me.lblGammaM5.Name = "lblGammaM5"
        Me.lblGammaM5.Size = New System.Drawing.Size(160, 20)
        Me.lblGammaM5.Text = "γM5  joints"
        '
        'txtGammaM5
        '
        Me.txtGammaM5.Location = New System.Drawing.Point(180, 72)
        Me.txtGammaM5.Name = "txtGammaM5"
        Me.txtGammaM5.Size = New System.Drawing.Size(70, 22)
        Me.txtGammaM5.TabIndex = 2
        '
        'lblNeta
        '
        Me.lblNeta.Location = New System.Drawing.Point(12, 105)
        Me.lblNeta.Name = "lblNeta"
        Me.lblNeta.Size = New System.Drawing.Size(160, 20)
        Me.lblNeta.Text = "η  shear area"
        '
        'txtNeta
        '
        Me.txtNeta.Location = New System.Drawing.Point(180, 102)
        Me.txtNeta.Name = "txtNeta"
        Me.txtNeta.Size = New System.Drawing.Size(70, 22)
        Me.txtNeta.TabIndex = 3
        '
        'lblaLT_a
        '
        Me.lblaLT_a.Location = New System.Drawing.Point(12, 135)
        Me.lblaLT_a.Name = "lblaLT_a"
        Me.lblaLT_a.Size = New System.Drawing.Size(160, 20)
        Me.lblaLT_a.Text = "αLT  curve a"
        '
        'txtaLT_a
        '
        Me.txtaLT_a.Location = New System.Drawing.Point(180, 132)
        Me.txtaLT_a.Name = "txtaLT_a"
        Me.txtaLT_a.Size = New System.Drawing.Size(70, 22)
        Me.txtaLT_a.TabIndex = 4
        '
        'lblaLT_b
        '
        Me.lblaLT_b.Location = New System.Drawing.Point(12, 165)
        Me.lblaLT_b.Name = "lblaLT_b"
        Me.lblaLT_b.Size = New System.Drawing.Size(160, 20)
        Me.lblaLT_b.Text = "αLT  curve b"
        '
        'txtaLT_b
        '
        Me.txtaLT_b.Location = New System.Drawing.Point(180, 162)
        Me.txtaLT_b.Name = "txtaLT_b"
        Me.txtaLT_b.Size = New System.Drawing.Size(70, 22)
        Me.txtaLT_b.TabIndex = 5
        '
        'lblaLT_c
        '
        Me.lblaLT_c.Location = New System.Drawing.Point(12, 195)
        Me.lblaLT_c.Name = "lblaLT_c"
        Me.lblaLT_c.Size = New System.Drawing.Size(160, 20)
        Me.lblaLT_c.Text = "αLT  curve c"
        '
        'txtaLT_c
        '
        Me.txtaLT_c.Location = New System.Drawing.Point(180, 192)
        Me.txtaLT_c.Name = "txtaLT_c"
        Me.txtaLT_c.Size = New System.Drawing.Size(70, 22)
        Me.txtaLT_c.TabIndex = 6
        '
        'lblaLT_d
        '
        Me.lblaLT_d.Location = New System.Drawing.Point(12, 225)
        Me.lblaLT_d.Name = "lblaLT_d"
        Me.lblaLT_d.Size = New System.Drawing.Size(160, 20)
        Me.lblaLT_d.Text = "αLT  curve d"
        '
        'txtaLT_d
        '
        Me.txtaLT_d.Location = New System.Drawing.Point(180, 222)
        Me.txtaLT_d.Name = "txtaLT_d"
        Me.txtaLT_d.Size = New System.Drawing.Size(70, 22)
        Me.txtaLT_d.TabIndex = 7
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(60, 260)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 27)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(160, 260)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 27)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(266, 300)
        Me.Controls.Add(Me.lblGammaM0)
        Me.Controls.Add(Me.txtGammaM0)
        Me.Controls.Add(Me.lblGammaM1)
        Me.Controls.Add(Me.txtGammaM1)
        Me.Controls.Add(Me.lblGammaM5)
        Me.Controls.Add(Me.txtGammaM5)
        Me.Controls.Add(Me.lblNeta)
        Me.Controls.Add(Me.txtNeta)
        Me.Controls.Add(Me.lblaLT_a)
        Me.Controls.Add(Me.txtaLT_a)
        Me.Controls.Add(Me.lblaLT_b)
        Me.Controls.Add(Me.txtaLT_b)
        Me.Controls.Add(Me.lblaLT_c)
        Me.Controls.Add(Me.txtaLT_c)
        Me.Controls.Add(Me.lblaLT_d)
        Me.Controls.Add(Me.txtaLT_d)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NAD settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
