Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Helpers shared by every window: text box editing, calculation-sheet printing, grid cells,
''' About box, calculator, help file and the record of use.
''' </summary>
Module General1

    ' Footer lines drawn at the foot of every printed calculation sheet.
    Public Const Footer1 As String = "------------------------------------------------------------------------------"
    Public Const Footer2 As String = "This calculation sheet was produced by computer. The results must be checked by"
    Public Const Footer3 As String = "a competent engineer, who remains responsible for the input data and the design."

    ' Back colour of the text box being edited.
    Private ReadOnly mEditColor As Color = Color.LightYellow

    ' The page of the last header drawn: a page that follows one with more pages to come is the next.
    Private mLastPage As PrintPageEventArgs
    Private mPageNumber As Integer

    ''' <summary>
    ''' Enter in a text box moves on to the next control, as Tab does.
    ''' </summary>
    Public Sub KeyPress_TAB(ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' The form holding the focus (Form.ActiveForm needs a window manager).
            Dim f As Form = Nothing
            For Each o As Form In Application.OpenForms
                If o.ContainsFocus Then f = o
            Next
            If f Is Nothing OrElse f.ActiveControl Is Nothing Then Exit Sub
            Dim c As Control = f.ActiveControl
            ' The innermost focused control, also inside containers such as split panels.
            While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                c = CType(c, ContainerControl).ActiveControl
            End While
            f.SelectNextControl(c, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Marks the text box being edited and selects its text.
    ''' </summary>
    Public Sub Got_focus_txt(ByVal txt As TextBox)
        txt.BackColor = mEditColor
        txt.SelectionStart = 0
        txt.SelectionLength = Len(txt.Text)
    End Sub

    ''' <summary>
    ''' Undoes the mark of Got_focus_txt when the box is left.
    ''' </summary>
    Public Sub Lost_focus_txt(ByVal txt As TextBox)
        txt.BackColor = SystemColors.Window
        txt.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Draws the calculation-sheet header (program, registered user, date, page) above y = 180,
    ''' where the callers start their body. flag: every caller passes False; it changes nothing.
    ''' </summary>
    Public Function PrintCalcSheetHeaderNET(ByVal user As String, ByVal e As PrintPageEventArgs, ByVal flag As Boolean) As Boolean
        Dim g As Graphics = e.Graphics
        Dim fontB As New Font("Arial", 11, FontStyle.Bold)
        Dim font As New Font("Arial", 9, FontStyle.Regular)
        Dim x0 As Single = e.MarginBounds.Left
        Dim x1 As Single = e.MarginBounds.Right
        Dim xm As Single = x0 + (x1 - x0) * 0.6F
        Dim top As Single = 40
        Dim lineh As Single = 22

        ' A box of three rows: program | date, user | page, job | calc by.
        g.DrawRectangle(Pens.Black, x0, top, x1 - x0, 3 * lineh)
        g.DrawLine(Pens.Black, x0, top + lineh, x1, top + lineh)
        g.DrawLine(Pens.Black, x0, top + 2 * lineh, x1, top + 2 * lineh)
        g.DrawLine(Pens.Black, xm, top, xm, top + 3 * lineh)

        g.DrawString(My.Application.Info.ProductName & "  " & My.Application.Info.Version.ToString, fontB, Brushes.Black, x0 + 4, top + 3)
        g.DrawString("Date: " & Format(Now, "dd MMM yyyy"), font, Brushes.Black, xm + 4, top + 4)
        g.DrawString("Registered user: " & user, font, Brushes.Black, x0 + 4, top + lineh + 4)
        If mLastPage IsNot Nothing AndAlso mLastPage.HasMorePages Then mPageNumber += 1 Else mPageNumber = 1
        mLastPage = e
        g.DrawString("Page: " & mPageNumber, font, Brushes.Black, xm + 4, top + lineh + 4)
        g.DrawString("Job:", font, Brushes.Black, x0 + 4, top + 2 * lineh + 4)
        g.DrawString("Calc by:            Checked by:", font, Brushes.Black, xm + 4, top + 2 * lineh + 4)

        fontB.Dispose()
        font.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' The value of a grid cell as text ("" for an empty cell); the callers read it through Val.
    ''' </summary>
    Public Function DGV_GetCellContents(ByVal dgv As DataGridView, ByVal row As Integer, ByVal col As Integer) As String
        Dim v As Object = dgv.Rows(row).Cells(col).Value
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' The About box: program, version, date, message and registered user.
    ''' </summary>
    Public Sub DisplayAboutForm(ByVal owner As Form, ByVal name As String, ByVal version As String, ByVal versionDate As String, ByVal message As String, ByVal user As String)
        Dim s As String = name & vbCrLf & vbCrLf
        s = s & "Version " & version & "   " & versionDate & vbCrLf & vbCrLf
        If message <> "" Then s = s & message & vbCrLf & vbCrLf
        s = s & "Registered user: " & user
        MessageBox.Show(owner, s, "About " & name, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' True where the file exists; False for Nothing or "".
    ''' </summary>
    Public Function FileExists(ByVal path As String) As Boolean
        If path Is Nothing OrElse path = "" Then Return False
        Return File.Exists(path)
    End Function

    ''' <summary>
    ''' Starts the system calculator; a message where there is none.
    ''' </summary>
    Public Sub GetCalculator()
        Dim prog As String = FindCalculator()
        If prog = "" Then
            MsgBox("No calculator program was found on this computer.", MsgBoxStyle.Information)
        Else
            Process.Start(prog)
        End If
    End Sub

    ''' <summary>
    ''' The calculator program's path, "" where none is found.
    ''' </summary>
    Friend Function FindCalculator() As String
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Dim calc As String = Path.Combine(Environment.SystemDirectory, "calc.exe")
            If File.Exists(calc) Then Return calc
            Return ""
        End If
        Dim names() As String = {"gnome-calculator", "galculator", "kcalc", "mate-calc", "qalculate-gtk", "xcalc"}
        Dim dirs() As String = Split(Environment.GetEnvironmentVariable("PATH") & "", ":")
        For Each n As String In names
            For Each d As String In dirs
                If d <> "" AndAlso File.Exists(Path.Combine(d, n)) Then Return Path.Combine(d, n)
            Next
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Opens the help file with the program the system has for it; a message naming the file
    ''' where it is missing.
    ''' </summary>
    Public Sub ShowHelpFile(ByVal owner As Form, ByVal file As String)
        If Not FileExists(file) Then
            MessageBox.Show(owner, "The help file " & file & " was not found.", owner.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Process.Start(file)
        Catch ex As Exception
            MessageBox.Show(owner, "The help file " & file & " could not be opened." & vbCrLf & ex.Message, owner.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Records in the settings store that the program was run: the number of runs, the last
    ''' date and the registered user.
    ''' </summary>
    Public Sub RecordUse(ByVal program As String, ByVal user As String)
        Dim app As String = Trim(program)
        Dim n As Integer = CInt(Val(GetSetting(app, "Use", "Count", "0")))
        SaveSetting(app, "Use", "Count", CStr(n + 1))
        SaveSetting(app, "Use", "LastRun", Format(Now, "yyyy-MM-dd HH:mm:ss"))
        SaveSetting(app, "Use", "User", user & "")
    End Sub

End Module
