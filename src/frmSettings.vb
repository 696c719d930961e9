Option Strict Off
Option Explicit On

''' <summary>
''' NAD settings of the main window: the National Annex values read by frmMain's GetNADsettings,
''' saved with SaveSetting under the same keys and handed to CallingObject, which then runs the
''' code check again.
''' </summary>
Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    Private mCallingObject As Object

    Public WriteOnly Property CallingObject As Object
        Set(ByVal value As Object)
            mCallingObject = value
        End Set
    End Property

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The defaults are those GetNADsettings writes when a key is missing.
        txtGammaM0.Text = GetSetting("EC3_2005", "NAD", "GammaM0", "1")
        txtGammaM1.Text = GetSetting("EC3_2005", "NAD", "GammaM1", "1")
        txtGammaM5.Text = GetSetting("EC3_2005", "NAD", "GammaM5", "1")
        txtNeta.Text = GetSetting("EC3_2005", "NAD", "Neta", "1.2")
        txtaLT_a.Text = GetSetting("EC3_2005", "NAD", "aLT_a", "0.21")
        txtaLT_b.Text = GetSetting("EC3_2005", "NAD", "aLT_b", "0.34")
        txtaLT_c.Text = GetSetting("EC3_2005", "NAD", "aLT_c", "0.49")
        txtaLT_d.Text = GetSetting("EC3_2005", "NAD", "aLT_d", "0.76")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim txt As TextBox
        ' Every value must be a number greater than zero, as GetNADsettings takes 0 as missing.
        For Each txt In New TextBox() {txtGammaM0, txtGammaM1, txtGammaM5, txtNeta, txtaLT_a, txtaLT_b, txtaLT_c, txtaLT_d}
            If Val(txt.Text) <= 0 Then
                MsgBox("Each value must be greater than zero.", MsgBoxStyle.Exclamation, "NAD settings")
                txt.Focus()
                Exit Sub
            End If
        Next

        SaveSetting("EC3_2005", "NAD", "GammaM0", Val(txtGammaM0.Text))
        SaveSetting("EC3_2005", "NAD", "GammaM1", Val(txtGammaM1.Text))
        SaveSetting("EC3_2005", "NAD", "GammaM5", Val(txtGammaM5.Text))
        SaveSetting("EC3_2005", "NAD", "Neta", Val(txtNeta.Text))
        SaveSetting("EC3_2005", "NAD", "aLT_a", Val(txtaLT_a.Text))
        SaveSetting("EC3_2005", "NAD", "aLT_b", Val(txtaLT_b.Text))
        SaveSetting("EC3_2005", "NAD", "aLT_c", Val(txtaLT_c.Text))
        SaveSetting("EC3_2005", "NAD", "aLT_d", Val(txtaLT_d.Text))

        If Not IsNothing(mCallingObject) Then
            With mCallingObject
                .GammaM0 = Val(txtGammaM0.Text)
                .GammaM1 = Val(txtGammaM1.Text)
                .GammaM5 = Val(txtGammaM5.Text)
                .Neta = Val(txtNeta.Text)
                .aLT_a = Val(txtaLT_a.Text)
                .aLT_b = Val(txtaLT_b.Text)
                .aLT_c = Val(txtaLT_c.Text)
                .aLT_d = Val(txtaLT_d.Text)
                .RunCodeCheck()
            End With
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
