<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlotSection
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
        Me.picSection = New System.Windows.Forms.PictureBox()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSection
        '
        Me.picSection.BackColor = System.Drawing.Color.White
        Me.picSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picSection.Name = "picSection"
        Me.picSection.TabStop = False
        '
        'frmPlotSection
        '
        Me.ClientSize = New System.Drawing.Size(480, 520)
        Me.Controls.Add(Me.picSection)
        Me.Name = "frmPlotSection"
        Me.Text = "Section"
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picSection As System.Windows.Forms.PictureBox

End Class
