' Stand-in base for the windows of the maker's separate analysis programs that frmMain opens
' (frmShear1993_1_5, frmSpanAnalysis, frmBeamAnalysisUnits): a plain window that says the
' program is not part of this build and lists what the caller handed it.
Option Strict Off
Option Explicit On

Public Class frmSeparateProgram
    Inherits System.Windows.Forms.Form

    Public WithEvents txtData As System.Windows.Forms.TextBox

    Public Sub New()
        txtData = New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True,
            .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
        Me.Controls.Add(txtData)
        Me.ClientSize = New System.Drawing.Size(420, 320)
    End Sub

    ''' <summary>Shows the program's name and the values handed to it, one "name = value" a line.</summary>
    Protected Sub ShowHandedValues(ByVal program As String, ByVal ParamArray namesAndValues() As Object)
        Dim s As String = program & " is a separate program, not part of this build." & vbNewLine &
                          "Values handed to it:" & vbNewLine
        For i As Integer = 0 To namesAndValues.Length - 2 Step 2
            s &= "  " & namesAndValues(i) & " = " & CStr(namesAndValues(i + 1)) & vbNewLine
        Next
        txtData.Text = s
    End Sub

End Class
