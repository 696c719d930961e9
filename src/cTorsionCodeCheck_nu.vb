''' <summary>
''' Classifies a steel section's web and flange for compactness and computes bending resistances and
''' an elastic lateral-torsional buckling moment. Section and Fy must be set before Compactness
''' runs, because Compactness reads section dimensions and mFy. Capacities and M_cr_LTB_F4 use the
''' stored section, yield strength, buckling length and coefficient fields.
''' </summary>
Public Class cTorsionCodeCheck_nu
    Private mS As cSectionProperties
    Private mFy As Double
    Private mClassW, mClassF As Integer
    Private mE_young As Double
    Private mGshear As Double
    Private mLb As Double
    Private mCmLT, mC1LTB, mC2LTB As Double
    Private mkcLTB, mkLTB As Double
    Private mAvshear As Double
    Private mVcRd, mVplRd As Double
    Private mNtRd, mNplRd, mNcRd As Double
    Private mMcyRd, mMplyRd, mMnyRd, mMczRd, mMplzRd, mMnzRd As Double
    Private mMvRd As Double
    Private mNbyRd, mNbzRd As Double
    Private mMbRd As Double
    Private mMcr As Double

    Public Property Section() As cSectionProperties
        Get
            Return Me.mS
        End Get
        Set(ByVal value As cSectionProperties)
            Me.mS = value
        End Set
    End Property
    Public WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            Me.mFy = value
        End Set
    End Property
    Public ReadOnly Property ClassWeb() As Integer
        Get
            Return Me.mClassW
        End Get
    End Property
    Public ReadOnly Property Classflange() As Integer
        Get
            Return Me.mClassF
        End Get
    End Property
    Public Sub Compactness()
        Dim epsilon, dsest, tf As Double
        ' Scales every slenderness limit. For example, Fy = 235 gives 1 and Fy = 355 gives about
        ' 0.81, which tightens the limits for stronger steel.
        epsilon = Math.Sqrt(235 / mFy)
        tf = Me.mS.Tflange
        ' Clear web depth between the root radii. For example, depth 300, tf 10 and radius 15 give
        ' 250. With tweb 7 the ratio is about 35.7, which is class 1 when epsilon is 1.
        dsest = Me.mS.Depth - 2 * tf - 2 * Me.mS.radius
        '--------CLASSIFICATION-------------
        If dsest / Me.mS.tweb <= 72 * epsilon Then
            Me.mClassW = 1
        ElseIf dsest / Me.mS.tweb <= 83 * epsilon Then
            Me.mClassW = 2
        Else
            Me.mClassW = 3
        End If
        If Me.mS.Shape = "I" Then
            dsest = Me.mS.Bflange / 2 - Me.mS.radius
        ElseIf Me.mS.Shape = "[" Then
            dsest = Me.mS.Bflange - Me.mS.radius
        End If
        If dsest / Me.mS.Tflange <= 9 * epsilon Then
            Me.mClassF = 1
        ElseIf dsest / Me.mS.Tflange <= 10 * epsilon Then
            Me.mClassF = 2
        Else : Me.mClassF = 3
        End If
    End Sub
    Private Sub Capacities()
        'clause 6.2.4
        Me.mMcyRd = Me.mS.Wply * mFy / 1
        Me.mMczRd = Me.mS.Wplz * mFy / 1
    End Sub
    Private Function M_cr_LTB_F4() As Double
        Dim ratio_z, ratio_t, ratio_sum, kz, zg As Double
        kz = 1
        zg = 0
        zg = Me.mS.Depth / 2
        ' A zero buckling length would divide by zero in ratio_z, so the method returns early.
        If mLb = 0 Then
            M_cr_LTB_F4 = 100 * Me.mMplzRd ' a Large number
            Exit Function
        End If
        'ratio_z = C1 * pi^2* E * Iz / (kz * L)^2 
        ratio_z = Me.mC1LTB * Math.PI ^ 2 * Me.mE_young * Me.mS.Iminor / (Me.mkLTB * mLb) ^ 2
        'ratio_t = (kz / kw)^2 * Iw / Iz
        ratio_t = (Me.mkLTB / kz) ^ 2 * Me.mS.Iwarping / Me.mS.Iminor
        'ratio_sum=(kz * L) ^ 2 * Gshear  * It /(pi^2 * E * Iz) + (C2 * zg)^2
        ratio_sum = (Me.mkLTB * mLb) ^ 2 * mGshear * Me.mS.Jtorsion / (Math.PI ^ 2 * Me.mE_young * Me.mS.Iminor) + (Me.mC2LTB * zg) ^ 2
        'Mcr=C1*pi^2*E*Iz/(kz*L)^2 *(sqrt(ratio_t + ratio_sum) - C2*zg)
        M_cr_LTB_F4 = ratio_z * (Math.Pow(ratio_t + ratio_sum, 0.5) - Me.mC2LTB * zg)
    End Function

End Class
