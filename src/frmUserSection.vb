Option Explicit On

''' <summary>
''' The user types a section's shape, description and plate dimensions; on OK the properties are
''' worked out from them and the section goes to CallingObject.SectionObject.
''' </summary>
Public Class frmUserSection

    Private mCallingObject As Object

    ''' <summary>The window that asked: it has SectionObject and UserSectionCancelled.</summary>
    Public WriteOnly Property CallingObject As Object
        Set(value As Object)
            mCallingObject = value
        End Set
    End Property

    ''' <summary>"mm" or "in": the units the dimensions are typed in.</summary>
    Public Property CodeCheckUnits As String
        Get
            If optUnits_in.Checked Then Return "in" Else Return "mm"
        End Get
        Set(value As String)
            If value = "in" Then optUnits_in.Checked = True Else optUnits_mm.Checked = True
        End Set
    End Property

    Private Sub frmUserSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not (optShape_I.Checked Or optShape_C.Checked Or optShape_RHS.Checked Or optShape_CHS.Checked) Then optShape_I.Checked = True
        If Not optUnits_in.Checked Then optUnits_mm.Checked = True
    End Sub

    Private Sub optShape_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShape_I.CheckedChanged, optShape_C.CheckedChanged, optShape_RHS.CheckedChanged, optShape_CHS.CheckedChanged
        ' The boxes each shape needs: I both flanges and web; channel one flange and web;
        ' RHS depth, width and wall; CHS diameter and wall.
        lblD.Text = If(optShape_CHS.Checked, "Diameter D", "Depth D")
        lblB1.Text = If(optShape_RHS.Checked, "Width B", "Top flange B")
        lblTw.Text = If(optShape_RHS.Checked Or optShape_CHS.Checked, "Wall t", "Web tw")
        txtB1.Enabled = Not optShape_CHS.Checked
        txtT1.Enabled = optShape_I.Checked Or optShape_C.Checked
        txtB2.Enabled = optShape_I.Checked
        txtT2.Enabled = optShape_I.Checked
    End Sub

    ''' <summary>The shape code of the chosen option.</summary>
    Private Function ShapeCode() As String
        If optShape_C.Checked Then Return "["
        If optShape_RHS.Checked Then Return "[]"
        If optShape_CHS.Checked Then Return "O"
        Return "I"
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim s As New cSectionProperties
        Dim sh As String = ShapeCode()
        Dim D As Double = Val(txtD.Text), tw As Double = Val(txtTw.Text)
        Dim B1 As Double = Val(txtB1.Text), T1 As Double = Val(txtT1.Text)
        Dim B2 As Double = Val(txtB2.Text), T2 As Double = Val(txtT2.Text)

        Dim ok As Boolean
        Select Case sh
            Case "I" : ok = D > T1 + T2 And B1 > tw And B2 > tw And T1 > 0 And T2 > 0 And tw > 0
            Case "[" : ok = D > 2 * T1 And B1 > tw And T1 > 0 And tw > 0
            Case "[]" : ok = D > 2 * tw And B1 > 2 * tw And tw > 0
            Case Else : ok = D > 2 * tw And tw > 0
        End Select
        If Not ok Then
            MsgBox("The dimensions do not make a " & sh & " section.", MsgBoxStyle.Exclamation, "User section")
            Exit Sub
        End If

        s.SetDimensionsByShape(sh, D, B1, T1, B2, T2, tw)
        s.UserDescription = Trim(txtDescription.Text)
        If s.UserDescription = "" Then s.UserDescription = "User section"
        s.ID = s.UserDescription
        If CodeCheckUnits = "in" Then s.Units = "inch" Else s.Units = "mm"

        mCallingObject.UserSectionCancelled = False
        mCallingObject.SectionObject = s
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mCallingObject.UserSectionCancelled = True
        Me.Close()
    End Sub

End Class
