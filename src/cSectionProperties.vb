Option Explicit On

Namespace MIRILIO_SectProps

    ''' <summary>
    ''' One steel section: its shape, plate dimensions and section properties (N and mm: mm2, mm4,
    ''' mm3, mm6). Shapes: "I" (also single-symmetric), "[" channel, "[]" RHS, "O" CHS, "L" angle.
    ''' Where the program uses two names for one quantity (Ixx and Imajor, Zxx, Zmajor and Wely,
    ''' Sxx, Smajor and Wply, Bflange and Bflange1 ...) one value stands behind both.
    ''' </summary>
    Public Class cSectionProperties

        Public Enum CompSide
            _top = 1
            _bottom = 2
        End Enum

        Private mID As String = ""
        Private mUserDescription As String = ""
        Private mShape As String = ""
        Private mUnits As String = "mm"
        Private mDepth As Double
        Private mBflange1 As Double
        Private mBflange2 As Double
        Private mTflange1 As Double
        Private mTflange2 As Double
        Private mTweb As Double
        Private mRadius As Double
        Private mArea As Double
        Private mIxx As Double
        Private mIyy As Double
        Private mRxx As Double
        Private mRyy As Double
        Private mZxx As Double
        Private mZyy As Double
        Private mSxx As Double
        Private mSyy As Double
        Private mJtorsion As Double
        Private mIwarping As Double
        Private mC_AISCtorsion As Double
        Private mAISCtorsion_Eo As Double
        Private mAISCtorsion_Sw2 As Double
        Private mWebStiffenerCentres As Double
        Private mFabricated As Boolean
        Private mCompressionFlangeIs As CompSide = CompSide._top

        Public Property ID As String
            Get
                Return mID
            End Get
            Set(value As String)
                mID = value
            End Set
        End Property

        Public Property UserDescription As String
            Get
                Return mUserDescription
            End Get
            Set(value As String)
                mUserDescription = value
            End Set
        End Property

        Public Property Shape As String
            Get
                Return mShape
            End Get
            Set(value As String)
                mShape = value
            End Set
        End Property

        ''' <summary>"mm", "inch" or "m": the length unit the properties are in.</summary>
        Public Property Units As String
            Get
                Return mUnits
            End Get
            Set(value As String)
                mUnits = value
            End Set
        End Property

        Public Property Depth As Double
            Get
                Return mDepth
            End Get
            Set(value As Double)
                mDepth = value
            End Set
        End Property

        ''' <summary>Flange width of a doubly symmetric section: sets both flanges.</summary>
        Public Property Bflange As Double
            Get
                Return mBflange1
            End Get
            Set(value As Double)
                mBflange1 = value
                mBflange2 = value
            End Set
        End Property

        ''' <summary>Top flange width.</summary>
        Public Property Bflange1 As Double
            Get
                Return mBflange1
            End Get
            Set(value As Double)
                mBflange1 = value
            End Set
        End Property

        ''' <summary>Bottom flange width.</summary>
        Public Property Bflange2 As Double
            Get
                Return mBflange2
            End Get
            Set(value As Double)
                mBflange2 = value
            End Set
        End Property

        ''' <summary>Flange thickness of a doubly symmetric section: sets both flanges.</summary>
        Public Property Tflange As Double
            Get
                Return mTflange1
            End Get
            Set(value As Double)
                mTflange1 = value
                mTflange2 = value
            End Set
        End Property

        Public Property Tflange1 As Double
            Get
                Return mTflange1
            End Get
            Set(value As Double)
                mTflange1 = value
            End Set
        End Property

        Public Property Tflange2 As Double
            Get
                Return mTflange2
            End Get
            Set(value As Double)
                mTflange2 = value
            End Set
        End Property

        ''' <summary>Web thickness; the wall thickness of hollow sections and angles.</summary>
        Public Property tweb As Double
            Get
                Return mTweb
            End Get
            Set(value As Double)
                mTweb = value
            End Set
        End Property

        ''' <summary>Root radius.</summary>
        Public Property radius As Double
            Get
                Return mRadius
            End Get
            Set(value As Double)
                mRadius = value
            End Set
        End Property

        Public Property Area As Double
            Get
                Return mArea
            End Get
            Set(value As Double)
                mArea = value
            End Set
        End Property

        ''' <summary>Second moment of area about the major axis (y-y in EN 1993).</summary>
        Public Property Ixx As Double
            Get
                Return mIxx
            End Get
            Set(value As Double)
                mIxx = value
            End Set
        End Property

        Public Property Imajor As Double
            Get
                Return mIxx
            End Get
            Set(value As Double)
                mIxx = value
            End Set
        End Property

        ''' <summary>Second moment of area about the minor axis (z-z in EN 1993).</summary>
        Public Property Iyy As Double
            Get
                Return mIyy
            End Get
            Set(value As Double)
                mIyy = value
            End Set
        End Property

        Public Property Iminor As Double
            Get
                Return mIyy
            End Get
            Set(value As Double)
                mIyy = value
            End Set
        End Property

        Public Property rxx As Double
            Get
                Return mRxx
            End Get
            Set(value As Double)
                mRxx = value
            End Set
        End Property

        Public Property ryy As Double
            Get
                Return mRyy
            End Get
            Set(value As Double)
                mRyy = value
            End Set
        End Property

        ''' <summary>Elastic modulus, major axis.</summary>
        Public Property Zxx As Double
            Get
                Return mZxx
            End Get
            Set(value As Double)
                mZxx = value
            End Set
        End Property

        Public Property Zmajor As Double
            Get
                Return mZxx
            End Get
            Set(value As Double)
                mZxx = value
            End Set
        End Property

        Public Property Wely As Double
            Get
                Return mZxx
            End Get
            Set(value As Double)
                mZxx = value
            End Set
        End Property

        ''' <summary>Elastic modulus, minor axis.</summary>
        Public Property Zyy As Double
            Get
                Return mZyy
            End Get
            Set(value As Double)
                mZyy = value
            End Set
        End Property

        Public Property Zminor As Double
            Get
                Return mZyy
            End Get
            Set(value As Double)
                mZyy = value
            End Set
        End Property

        Public Property Welz As Double
            Get
                Return mZyy
            End Get
            Set(value As Double)
                mZyy = value
            End Set
        End Property

        ''' <summary>Plastic modulus, major axis.</summary>
        Public Property Sxx As Double
            Get
                Return mSxx
            End Get
            Set(value As Double)
                mSxx = value
            End Set
        End Property

        Public Property Smajor As Double
            Get
                Return mSxx
            End Get
            Set(value As Double)
                mSxx = value
            End Set
        End Property

        Public Property Wply As Double
            Get
                Return mSxx
            End Get
            Set(value As Double)
                mSxx = value
            End Set
        End Property

        ''' <summary>Plastic modulus, minor axis.</summary>
        Public Property Syy As Double
            Get
                Return mSyy
            End Get
            Set(value As Double)
                mSyy = value
            End Set
        End Property

        Public Property Sminor As Double
            Get
                Return mSyy
            End Get
            Set(value As Double)
                mSyy = value
            End Set
        End Property

        Public Property Wplz As Double
            Get
                Return mSyy
            End Get
            Set(value As Double)
                mSyy = value
            End Set
        End Property

        ''' <summary>St Venant torsion constant It.</summary>
        Public Property Jtorsion As Double
            Get
                Return mJtorsion
            End Get
            Set(value As Double)
                mJtorsion = value
            End Set
        End Property

        ''' <summary>Warping constant Iw.</summary>
        Public Property Iwarping As Double
            Get
                Return mIwarping
            End Get
            Set(value As Double)
                mIwarping = value
            End Set
        End Property

        ''' <summary>Torsional constant C of a hollow section (AISC 360 H3): shear stress = T / C.</summary>
        Public Property C_AISCtorsion As Double
            Get
                Return mC_AISCtorsion
            End Get
            Set(value As Double)
                mC_AISCtorsion = value
            End Set
        End Property

        ''' <summary>Channel: shear centre distance from the web centre line (AISC Design Guide 9).</summary>
        Public Property AISCtorsion_Eo As Double
            Get
                Return mAISCtorsion_Eo
            End Get
            Set(value As Double)
                mAISCtorsion_Eo = value
            End Set
        End Property

        ''' <summary>Channel: warping statical moment at the web to flange junction (AISC Design Guide 9).</summary>
        Public Property AISCtorsion_Sw2 As Double
            Get
                Return mAISCtorsion_Sw2
            End Get
            Set(value As Double)
                mAISCtorsion_Sw2 = value
            End Set
        End Property

        ''' <summary>Spacing of transverse web stiffeners; 0 for none.</summary>
        Public Property WebStiffenerCentres As Double
            Get
                Return mWebStiffenerCentres
            End Get
            Set(value As Double)
                mWebStiffenerCentres = value
            End Set
        End Property

        Public Property Fabricated As Boolean
            Get
                Return mFabricated
            End Get
            Set(value As Boolean)
                mFabricated = value
            End Set
        End Property

        ''' <summary>An I section whose two flanges differ.</summary>
        Public ReadOnly Property IsSingleSymmetricI As Boolean
            Get
                Return mShape = "I" And (mBflange1 <> mBflange2 Or mTflange1 <> mTflange2)
            End Get
        End Property

        ''' <summary>Which flange is in compression under positive major axis bending.</summary>
        Public Property CompressionFlangeIs As CompSide
            Get
                Return mCompressionFlangeIs
            End Get
            Set(value As CompSide)
                mCompressionFlangeIs = value
            End Set
        End Property

        Public Function CopySection() As cSectionProperties
            Return DirectCast(Me.MemberwiseClone(), cSectionProperties)
        End Function

        ''' <summary>
        ''' Sets the shape and plate dimensions and works out the section properties from them.
        ''' "I": flanges Bf1 x Tf1 (top) and Bf2 x Tf2 (bottom), web tw. "[": flanges Bf1 x Tf1.
        ''' "[]": depth D, width Bf1, wall tw. "O": diameter D, wall tw. Other shapes ("L") keep
        ''' their dimensions only.
        ''' </summary>
        Public Sub SetDimensionsByShape(ByVal sShape As String, ByVal D As Double, ByVal Bf1 As Double, ByVal Tf1 As Double,
                                        ByVal Bf2 As Double, ByVal Tf2 As Double, ByVal tw As Double)
            mShape = sShape
            mDepth = D
            mTweb = tw
            Select Case sShape
                Case "I"
                    mBflange1 = Bf1 : mTflange1 = Tf1 : mBflange2 = Bf2 : mTflange2 = Tf2
                Case "["
                    mBflange1 = Bf1 : mTflange1 = Tf1 : mBflange2 = Bf1 : mTflange2 = Tf1
                Case "[]"
                    mBflange1 = Bf1 : mBflange2 = Bf1 : mTflange1 = tw : mTflange2 = tw
                Case "O"
                    mBflange1 = D : mBflange2 = D : mTflange1 = tw : mTflange2 = tw
                Case Else
                    mBflange1 = Bf1 : mTflange1 = Tf1 : mBflange2 = Bf2 : mTflange2 = Tf2
                    Exit Sub
            End Select
            CalcProperties()
        End Sub

        ' Properties from the dimensions: sharp-cornered plates, root radii neglected.
        Private Sub CalcProperties()
            Dim b1 As Double = mBflange1, t1 As Double = mTflange1
            Dim b2 As Double = mBflange2, t2 As Double = mTflange2
            Dim D As Double = mDepth, tw As Double = mTweb
            Dim hw As Double = D - t1 - t2
            Dim major(,) As Double = Nothing, minor(,) As Double = Nothing
            mIwarping = 0 : mC_AISCtorsion = 0 : mAISCtorsion_Eo = 0 : mAISCtorsion_Sw2 = 0

            Select Case mShape
                Case "I"
                    ' Rectangles as {start, length along the bending direction, width}.
                    major = {{0, t1, b1}, {t1, hw, tw}, {D - t2, t2, b2}}
                    minor = {{-b1 / 2, b1, t1}, {-tw / 2, tw, hw}, {-b2 / 2, b2, t2}}
                    mJtorsion = (b1 * t1 ^ 3 + b2 * t2 ^ 3 + hw * tw ^ 3) / 3
                    ' Iw = h^2.I1.I2 / (I1 + I2), h between flange centroids (= Iz.h^2/4 when symmetric).
                    Dim If1 As Double = t1 * b1 ^ 3 / 12, If2 As Double = t2 * b2 ^ 3 / 12
                    Dim h As Double = D - (t1 + t2) / 2
                    mIwarping = h ^ 2 * If1 * If2 / (If1 + If2)
                Case "["
                    major = {{0, t1, b1}, {t1, hw, tw}, {D - t1, t1, b1}}
                    minor = {{0, b1, t1}, {0, tw, hw}, {0, b1, t1}}
                    mJtorsion = (2 * b1 * t1 ^ 3 + hw * tw ^ 3) / 3
                    ' AISC Design Guide 9: b' and h to the plate centre lines.
                    Dim bd As Double = b1 - tw / 2, h As Double = D - t1
                    mAISCtorsion_Eo = 3 * bd ^ 2 * t1 / (6 * bd * t1 + h * tw)
                    mIwarping = t1 * bd ^ 3 * h ^ 2 / 12 * (3 * bd * t1 + 2 * h * tw) / (6 * bd * t1 + h * tw)
                    mAISCtorsion_Sw2 = h * bd * t1 * (bd - 2 * mAISCtorsion_Eo) / 4
                Case "[]"
                    major = {{0, tw, b1}, {tw, D - 2 * tw, 2 * tw}, {D - tw, tw, b1}}
                    minor = {{0, tw, D}, {tw, b1 - 2 * tw, 2 * tw}, {b1 - tw, tw, D}}
                    ' EN 10210-2 with sharp corners: It = t^3.h/3 + 2.K.Ah, K = 2.Ah.t/h.
                    Dim Ah As Double = (b1 - tw) * (D - tw)
                    Dim p As Double = 2 * ((b1 - tw) + (D - tw))
                    Dim K As Double = 2 * Ah * tw / p
                    mJtorsion = tw ^ 3 * p / 3 + 2 * K * Ah
                    mC_AISCtorsion = 2 * (b1 - tw) * (D - tw) * tw - 4.5 * (4 - Math.PI) * tw ^ 3
                Case "O"
                    Dim di As Double = D - 2 * tw
                    mArea = Math.PI / 4 * (D ^ 2 - di ^ 2)
                    mIxx = Math.PI / 64 * (D ^ 4 - di ^ 4)
                    mIyy = mIxx
                    mZxx = 2 * mIxx / D : mZyy = mZxx
                    mSxx = (D ^ 3 - di ^ 3) / 6 : mSyy = mSxx
                    mJtorsion = 2 * mIxx
                    mC_AISCtorsion = Math.PI * (D - tw) ^ 2 * tw / 2
            End Select

            If major IsNot Nothing Then
                BendingProperties(major, mArea, mIxx, mZxx, mSxx)
                BendingProperties(minor, mArea, mIyy, mZyy, mSyy)
            End If
            If mArea > 0 Then
                mRxx = Math.Sqrt(mIxx / mArea)
                mRyy = Math.Sqrt(mIyy / mArea)
            End If
        End Sub

        ' Area, second moment, elastic and plastic moduli of a set of rectangles
        ' {start, length along the bending direction, width} about their centroidal and
        ' equal-area axes.
        Private Shared Sub BendingProperties(ByVal r(,) As Double, ByRef A As Double, ByRef I As Double,
                                             ByRef Wel As Double, ByRef Wpl As Double)
            Dim n As Integer = r.GetUpperBound(0)
            Dim k As Integer
            Dim Az As Double = 0, zmin As Double = Double.MaxValue, zmax As Double = Double.MinValue
            A = 0
            For k = 0 To n
                A += r(k, 1) * r(k, 2)
                Az += r(k, 1) * r(k, 2) * (r(k, 0) + r(k, 1) / 2)
                zmin = Math.Min(zmin, r(k, 0))
                zmax = Math.Max(zmax, r(k, 0) + r(k, 1))
            Next
            Dim zc As Double = Az / A
            I = 0
            For k = 0 To n
                I += r(k, 2) * r(k, 1) ^ 3 / 12 + r(k, 1) * r(k, 2) * (r(k, 0) + r(k, 1) / 2 - zc) ^ 2
            Next
            Wel = I / Math.Max(zc - zmin, zmax - zc)

            ' Equal-area axis by bisection.
            Dim lo As Double = zmin, hi As Double = zmax, zp As Double
            For j As Integer = 1 To 100
                zp = (lo + hi) / 2
                Dim below As Double = 0
                For k = 0 To n
                    below += r(k, 2) * Math.Max(0, Math.Min(zp - r(k, 0), r(k, 1)))
                Next
                If below < A / 2 Then lo = zp Else hi = zp
            Next
            Wpl = 0
            For k = 0 To n
                Dim a1 As Double = r(k, 0) - zp, a2 As Double = r(k, 0) + r(k, 1) - zp
                If a1 >= 0 Or a2 <= 0 Then
                    Wpl += r(k, 2) * Math.Abs(a2 ^ 2 - a1 ^ 2) / 2
                Else
                    Wpl += r(k, 2) * (a1 ^ 2 + a2 ^ 2) / 2
                End If
            Next
        End Sub

    End Class

End Namespace
