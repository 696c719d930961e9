' Stand-ins for the maker's help and factor windows that the main and torsion windows open:
' frmC1C2 (C1, C2 factors for LTB), frmCm_EC3_2005 (equivalent uniform moment factors Cm),
' frmTableB3_Cmz (EN 1993-1-1 Table B.3) and frmHelpChannels (channel sections). Each is a plain
' window whose title says what it would show.
Public Class frmFactorWindow
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Select Case Me.GetType.Name
            Case "frmC1C2" : Me.Text = "C1 and C2 factors for lateral torsional buckling"
            Case "frmCm_EC3_2005" : Me.Text = "Equivalent uniform moment factors Cm to BS EN 1993-1-1"
            Case "frmTableB3_Cmz" : Me.Text = "BS EN 1993-1-1 Table B.3: equivalent uniform moment factor Cmz"
            Case "frmHelpChannels" : Me.Text = "Channel sections under torsion: help"
        End Select
        Me.Text &= " (not part of this build)"
        MyBase.OnLoad(e)
    End Sub
End Class

Public Class frmC1C2 : Inherits frmFactorWindow : End Class
Public Class frmCm_EC3_2005 : Inherits frmFactorWindow : End Class
Public Class frmTableB3_Cmz : Inherits frmFactorWindow : End Class
Public Class frmHelpChannels : Inherits frmFactorWindow : End Class
