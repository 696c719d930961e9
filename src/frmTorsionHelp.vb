''' <summary>
''' Help window that fills two labels when it loads. The first label gets the program description,
''' the two combination methods, the derived-moment formulas and the sign convention. The second
''' gets the torsion nomenclature and the references. Greek symbols held in fields are spliced into
''' the formula and nomenclature lines.
''' </summary>
Public Class frmTorsionHelp

    ''' <summary>
    ''' The symbols are built from character codes, so the help text does not depend on the source
    ''' file's encoding.
    ''' </summary>
    Private mchrOmega As String = ChrW(937)
    Private mchrPhi As String = ChrW(934)
    Private mchrtau As String = ChrW(964)
    Private mchrSigma As String = ChrW(963)
    ''' <summary>
    ''' Unlike the others, theta is a literal character, so it displays correctly only if the file's
    ''' encoding is preserved.
    ''' </summary>
    Private mchrTheta As String = "Ɵ" 'Greek Symbol

    Private Sub frmTorsionHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strTemp As String

        ' The text is built by repeated concatenation. A doubled vbNewLine leaves a blank line
        ' between paragraphs.
        strTemp = "This program checks the design of I beam (W, UB etc.) and channel sections to BS EN 1993-1-1 and BS EN 1993-1-6 as given in SCI publication P385." & vbNewLine & vbNewLine
        strTemp = strTemp & "To run the program, select the General data and Section to use then select the Case (loading and torsional support conditions) from the Torsional loading window." & vbNewLine & vbNewLine
        strTemp = strTemp & "The design check includes the torsion load combined with moments and shears from in-plane loading." & vbNewLine
        strTemp = strTemp & "There are two methods of applying this combination;" & vbNewLine
        strTemp = strTemp & "1. Use the Flexural loading and code check points grid/table to enter the My.Ed and V.Ed at points along the member," & vbNewLine
        strTemp = strTemp & "2. Use the 2D beam analysis option." & vbNewLine & vbNewLine
        strTemp = strTemp & "Method 1. requires the dimension x (measured from the left hand end (origin)) and the associated values of My.Ed and V.Ed from in plane loading to be entered into the table. Ensure that for Cases 3 and 5 the M.Ed and V.Ed at that point are included." & vbNewLine
        strTemp = strTemp & "Method 2. carries out a 2D beam analysis to get My.Ed and V.Ed at (500) node points on a single span beam." & vbNewLine
        strTemp = strTemp & "The program carries out a code check at each node and reports both the 10 largest IRs and the IRs at the 500 points." & vbNewLine & vbNewLine
        strTemp = strTemp & "Note that the values of Mz.Ed and Mw.Ed at point x along the beam are derived from the torsion derivatives." & vbNewLine
        ' These formulas are display text only, and nothing is calculated on this form.
        strTemp = strTemp & "Mz.Ed(x) = " & mchrPhi & "(x)(rad) * My.Ed(x)" & vbNewLine
        strTemp = strTemp & "Mw.Ed(x) = E.Iflange." & mchrPhi & "''(x).(h-tf)/2    where Iflange approx = Iz/2 " & vbNewLine & vbNewLine
        strTemp = strTemp & "Sign convention." & vbNewLine
        strTemp = strTemp & "The left hand end is the origin of the longitudinal X axis and the torsional moment is applied according to the right-hand rule." & vbNewLine
        strTemp = strTemp & "Moments on the beam are positive for sagging (top flange in compression) and negative for hogging (top flange in tension)." & vbNewLine & vbNewLine
        strTemp = strTemp & "The value of Mcr is calculated using SN003a-EN-EU with zg = beam depth/2."
        Label1.Text = strTemp


        ' Plain assignment, not appending, restarts strTemp, so none of Label1's text carries over
        ' into Label2.
        strTemp = "Torsional loading" & vbNewLine
        strTemp = strTemp & "The torsion cases are taken from Appendix C, Table C.1 of reference [2]." & vbNewLine
        strTemp = strTemp & "The nomenclature of references [1] and [2] differ slightly (respectively)." & vbNewLine
        strTemp = strTemp & "St Venant torsional constant: J = It" & vbNewLine
        strTemp = strTemp & "Warping constant:                 Cw = Iw" & vbNewLine
        strTemp = strTemp & "Angle of rotation:                   " & mchrTheta & " = " & mchrPhi & vbNewLine & vbNewLine & vbNewLine
        strTemp = strTemp & " References" & vbNewLine
        strTemp = strTemp & "[1] AISC Design Guide 9, ""Torsional design of structural steel members.""" & vbNewLine
        strTemp = strTemp & "[2] Steel construction institute (SCI) publication 385, ""Design of steel beams in torsion"". UK"
        Label2.Text = strTemp

    End Sub
End Class
