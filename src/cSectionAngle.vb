Option Explicit On

Imports System.Math

Friend Class cSectionAngle
    Dim m_ID As String
    Dim m_ID_User As String
    Dim m_Depth As Double
    Dim m_BF1 As Double
    Dim m_tw As Double
    Dim m_Area As Double
    Dim m_AreaEff As Double
    Dim m_cx As Double
    Dim m_cy As Double
    Dim m_Ixx As Double
    Dim m_Iyy As Double
    Dim m_Ixy As Double
    Dim m_Iuu As Double
    Dim m_Ivv As Double
    Dim m_Theta As Double
    Dim m_rxx As Double
    Dim m_ryy As Double
    Dim m_ruu As Double
    Dim m_rvv As Double
    Dim m_c_uu1 As Double
    Dim m_c_uu2 As Double
    Dim m_c_uu3 As Double
    Dim m_c_vv1 As Double
    Dim m_c_vv2 As Double
    Dim m_c_vv3 As Double
    Dim m_Zxx1 As Double
    Dim m_Zxx2 As Double
    Dim m_Zyy1 As Double
    Dim m_Zyy2 As Double
    Dim m_Zuu1 As Double
    Dim m_Zuu2 As Double
    Dim m_Zuu3 As Double
    Dim m_Zvv1 As Double
    Dim m_Zvv2 As Double
    Dim m_Zvv3 As Double
    Dim m_Sxx As Double
    Dim m_Syy As Double
    Dim m_Jtorsion As Double
    Dim m_Iwarping As Double
    Dim m_Bw As Double
    Dim m_r0 As Double
    Dim m_w0 As Double
    Dim m_Z0 As Double
    Dim m_EC_TorsionalConstant As Double
    ' A4.2.2.3	Flexural Constants

    Private mUnits As String
    ''' <summary>
    ''' This value is used only for the 45-degree angle when Ixx equals Iyy.
    ''' </summary>
    Private Const mPi = 3.14159

    'Stream and display printing calc details
    Private mCalcDetails As String

    ''' <summary>
    ''' Appends one line. Nothing here clears the accumulated text.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

    Public Property CalulationDetails() As String
        Get
            Return mCalcDetails
        End Get
        Set(ByVal value As String)
            mCalcDetails = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Property Units As String
        Get
            Return mUnits
        End Get
        Set(value As String)
            mUnits = value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property


    Public Property UserID() As String
        Get
            Return m_ID_User
        End Get
        Set(ByVal Value As String)
            m_ID_User = Value
        End Set
    End Property


    ''' <summary>
    ''' The dimension is held as Double but passes through Single on both get and set, so it keeps
    ''' only Single precision.
    ''' </summary>
    Public Property Depth() As Single
        Get
            Return m_Depth
        End Get
        Set(ByVal Value As Single)
            m_Depth = Value
        End Set
    End Property

    Public Property Breadth() As Single
        Get
            Return m_BF1
        End Get
        Set(ByVal Value As Single)
            m_BF1 = Value
        End Set
    End Property

    Public Property thickness() As Single
        Get
            Return m_tw
        End Get
        Set(ByVal Value As Single)
            m_tw = Value
        End Set
    End Property

    Public Property Area() As Double
        Get
            Return m_Area
        End Get
        Set(ByVal Value As Double)
            m_Area = Value
        End Set
    End Property

    Public Property AreaEff() As Double
        Get
            Return m_AreaEff
        End Get
        Set(ByVal Value As Double)
            m_AreaEff = Value
        End Set
    End Property

    Public Property cx() As Double
        Get
            Return m_cx
        End Get
        Set(ByVal Value As Double)
            m_cx = Value
        End Set
    End Property

    Public Property cy() As Double
        Get
            Return m_cy
        End Get
        Set(ByVal Value As Double)
            m_cy = Value
        End Set
    End Property

    Public Property c_uu1() As Double
        Get
            Return m_c_uu1
        End Get
        Set(ByVal Value As Double)
            m_c_uu1 = Value
        End Set
    End Property

    Public Property c_uu2() As Double
        Get
            Return m_c_uu2
        End Get
        Set(ByVal Value As Double)
            m_c_uu2 = Value
        End Set
    End Property

    Public Property c_uu3() As Double
        Get
            Return m_c_uu3
        End Get
        Set(ByVal Value As Double)
            m_c_uu3 = Value
        End Set
    End Property

    Public Property c_vv1() As Double
        Get
            Return m_c_vv1
        End Get
        Set(ByVal Value As Double)
            m_c_vv1 = Value
        End Set
    End Property

    Public Property c_vv2() As Double
        Get
            Return m_c_vv2
        End Get
        Set(ByVal Value As Double)
            m_c_vv2 = Value
        End Set
    End Property

    Public Property c_vv3() As Double
        Get
            Return m_c_vv3
        End Get
        Set(ByVal Value As Double)
            m_c_vv3 = Value
        End Set
    End Property

    Public Property Ixx() As Double
        Get
            Return m_Ixx
        End Get
        Set(ByVal Value As Double)
            m_Ixx = Value
        End Set
    End Property

    Public Property Iyy() As Double
        Get
            Return m_Iyy
        End Get
        Set(ByVal Value As Double)
            m_Iyy = Value
        End Set
    End Property

    Public Property Ixy() As Double
        Get
            Return m_Ixy
        End Get
        Set(ByVal Value As Double)
            m_Ixy = Value
        End Set
    End Property

    Public Property Iuu() As Double
        Get
            Return m_Iuu
        End Get
        Set(ByVal Value As Double)
            m_Iuu = Value
        End Set
    End Property

    Public Property Ivv() As Double
        Get
            Return m_Ivv
        End Get
        Set(ByVal Value As Double)
            m_Ivv = Value
        End Set
    End Property

    Public Property theta() As Double
        Get
            Return m_Theta
        End Get
        Set(ByVal Value As Double)
            m_Theta = Value
        End Set
    End Property

    Public Property rxx() As Double
        Get
            Return m_rxx
        End Get
        Set(ByVal Value As Double)
            m_rxx = Value
        End Set
    End Property

    Public Property ryy() As Double
        Get
            Return m_ryy
        End Get
        Set(ByVal Value As Double)
            m_ryy = Value
        End Set
    End Property

    Public Property ruu() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal Value As Double)
            m_ruu = Value
        End Set
    End Property

    Public Property rvv() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal Value As Double)
            m_rvv = Value
        End Set
    End Property

    ''' <summary>
    ''' rww and rzz share their storage with ruu and rvv, so setting either name changes both.
    ''' </summary>
    Public Property rww() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal Value As Double)
            m_ruu = Value
        End Set
    End Property

    Public Property rzz() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal Value As Double)
            m_rvv = Value
        End Set
    End Property

    Public Property Zxx1() As Double
        Get
            Return m_Zxx1
        End Get
        Set(ByVal Value As Double)
            m_Zxx1 = Value
        End Set
    End Property

    Public Property Zyy1() As Double
        Get
            Return m_Zyy1
        End Get
        Set(ByVal Value As Double)
            m_Zyy1 = Value
        End Set
    End Property

    Public Property Zxx2() As Double
        Get
            Return m_Zxx2
        End Get
        Set(ByVal Value As Double)
            m_Zxx2 = Value
        End Set
    End Property

    Public Property Zyy2() As Double
        Get
            Return m_Zyy2
        End Get
        Set(ByVal Value As Double)
            m_Zyy2 = Value
        End Set
    End Property

    Public Property Zuu1() As Double
        Get
            Return m_Zuu1
        End Get
        Set(ByVal Value As Double)
            m_Zuu1 = Value
        End Set
    End Property

    Public Property Zvv1() As Double
        Get
            Return m_Zvv1
        End Get
        Set(ByVal Value As Double)
            m_Zvv1 = Value
        End Set
    End Property

    Public Property Zuu2() As Double
        Get
            Return m_Zuu2
        End Get
        Set(ByVal Value As Double)
            m_Zuu2 = Value
        End Set
    End Property

    Public Property Zvv2() As Double
        Get
            Return m_Zvv2
        End Get
        Set(ByVal Value As Double)
            m_Zvv2 = Value
        End Set
    End Property

    Public Property Zuu3() As Double
        Get
            Return m_Zuu3
        End Get
        Set(ByVal Value As Double)
            m_Zuu3 = Value
        End Set
    End Property

    Public Property Zvv3() As Double
        Get
            Return m_Zvv3
        End Get
        Set(ByVal Value As Double)
            m_Zvv3 = Value
        End Set
    End Property

    ''' <summary>
    ''' This is set only by SetProperties and ConvertUnits.
    ''' </summary>
    Public ReadOnly Property Jtorsion() As Double
        Get
            Return m_Jtorsion
        End Get
    End Property

    Public Property Bw() As Double
        Get
            Return m_Bw
        End Get
        Set(ByVal Value As Double)
            m_Bw = Value
        End Set
    End Property


    Public ReadOnly Property Z0() As Double
        Get
            Return m_Z0
        End Get
    End Property

    Public ReadOnly Property r0() As Double
        Get
            Return m_r0
        End Get
    End Property

    Public ReadOnly Property w0() As Double
        Get
            Return m_w0
        End Get
    End Property

    ''' <summary>
    ''' The Eurocode y and z axes map onto this class's x and y axes.
    ''' </summary>
    Public ReadOnly Property EC_Iyy() As Double
        Get
            Return (m_Ixx)
        End Get
    End Property

    Public ReadOnly Property EC_Izz() As Double
        Get
            Return (m_Iyy)
        End Get
    End Property

    Public ReadOnly Property EC_Iuu() As Double
        Get
            Return (m_Iuu)
        End Get
    End Property

    Public ReadOnly Property EC_Ivv() As Double
        Get
            Return (m_Ivv)
        End Get
    End Property

    Public ReadOnly Property EC_ryy() As Double
        Get
            Return (m_rxx)
        End Get
    End Property

    Public ReadOnly Property EC_rzz() As Double
        Get
            Return (m_ryy)
        End Get
    End Property

    Public ReadOnly Property EC_rvv() As Double
        Get
            Return (m_rvv)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_uu1() As Double
        Get
            Return (m_Zuu1)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_uu2() As Double
        Get
            Return (m_Zuu2)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_uu3() As Double
        Get
            Return (m_Zuu3)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_vv1() As Double
        Get
            Return (m_Zvv1)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_vv2() As Double
        Get
            Return (m_Zvv2)
        End Get
    End Property

    Public ReadOnly Property EC_Wel_vv3() As Double
        Get
            Return (m_Zvv3)
        End Get
    End Property

    Public ReadOnly Property EC_TorsionalConstant() As Double
        Get
            Return m_EC_TorsionalConstant
        End Get
    End Property


    Public ReadOnly Property EC_MonosymmetryIndex() As Double
        Get
            Return (m_Bw)
        End Get
    End Property

    Public ReadOnly Property Property_Details() As String
        Get
            Return (mCalcDetails)
        End Get
    End Property

    ''' <summary>
    ''' Depth, Breadth and thickness must be set first. Every derived property, including those read
    ''' through the EC_ aliases, is overwritten on each call.
    ''' </summary>
    Public Sub SetProperties()
        SectionL()

    End Sub


    Public ReadOnly Property IsEqualAngle() As Boolean
        Get
            ' Exact compare, so legs that differ only by rounding count as unequal.
            If (m_Depth = m_BF1) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Private Sub SectionL()

        '9 - 2     Calculation of the elastic geometric and section properties
        'Basic Procedures
        ' Uses the method of "Structural Engineering Document 7" by SCI
        ' see page 80

        'Initialisation
        Dim i As Short
        Dim b2, b1, Ay1, Ay2, Ax1, Ax2, Ix1, Ix2, Iy1, Iy2 As Double
        Dim b() As Double
        ' Index 0 is unused, because every loop here starts at 1.
        ReDim b(2)
        Dim XY(,) As Double
        ReDim XY(6, 6)
        Dim xz(,) As Double
        ReDim xz(6, 6)

        Dim Ixx_plus_IYY As Double
        Dim Ixx_MINUS_IYY As Double
        Dim sqrt_Ixx_MINUS_IYY As Double

        Dim deltaIa As Double
        Dim deltaIb As Double
        Dim IY(,) As Double
        Dim IZ(,) As Double
        Dim Alpha As Double


        '9 - 2 (1)	total cross sectional area
        ' get over missing fillet on thickness of web
        b2 = m_BF1 - m_tw
        b1 = m_Depth - m_tw

        ' b(1) is the full depth leg. b(2) leaves out the corner square so it is not counted
        ' twice.
        b(1) = m_Depth * m_tw
        b(2) = b2 * m_tw

        ' This equals b(1) + b(2). For D = 100, B = 75, t = 8 it gives (100 + 67) * 8 = 1336.
        m_Area = ((m_Depth + (m_BF1 - m_tw))) * m_tw

        'A8.3.2 (2) of EN 1993-1-1 
        m_Jtorsion = (m_tw ^ 2) * m_Area / 3.0#
        '-------------------------


        ' A8.3.3 (1) and (2) of EN 1993-1-1 [6.69] and [6.72]
        Dim dhs, T1, ct, beq, Tm1, hT As Double
        dhs = m_tw
        ' With dhs equal to t, T1 = 2 * (5t - sqrt(18) t) = 1.515t and ct = 0.1247.
        T1 = 2.0# * (3.0# * dhs + 2.0# * m_tw - Sqrt(2.0# * (2.0# * dhs + m_tw) ^ 2))
        ct = 0.0768# + 0.0479# * dhs / m_tw
        beq = m_BF1
        Tm1 = m_tw
        hT = m_Depth

        m_EC_TorsionalConstant = 1.0# / 3.0# * beq * Tm1 ^ 3 + 1.0# / 3.0# * (hT - Tm1) * Tm1 ^ 3 + ct * T1 ^ 4 - 0.21 * Tm1 ^ 4
        '-------------------------

        'Centroid

        '9 - 2 (2)	First moment of area about y - axis
        ' get over missing fillet on thickness of web

        Ay1 = b2 * m_tw ^ 2 / 2.0#
        Ay2 = m_tw * m_Depth ^ 2 / 2.0#

        '9 - 2 (3)	Distance from the y - axis to the centroid
        m_cx = (Ay1 + Ay2) / m_Area

        '9 - 2 (4)	First moment of area about x - axis
        ' get over missing fillet on thickness of web
        Ax1 = b1 * m_tw ^ 2 / 2.0#
        Ax2 = m_tw * m_BF1 ^ 2 / 2.0#

        '9 - 2 (5)		Distance from the x - axis to the centroid

        m_cy = (Ax1 + Ax2) / m_Area

        ''9 - 2 (6)	STEP 3	Rename the co - ordinates
        ''9 - 2 (7)	STEP 4	Locate the origin of the new axes
        ''9 - 2 (22)	STEP 6	Calculate and tabulate the co - ordinates of the centroid
        ''	relative to the new co - ordinates
        'XZ(6,6)
        ' for leg who's
        ' # X1,Y1 are  x,y at centre of web
        ' # the centroid is XZ(3,1), XZ(3,2) = x,y
        ' # the Outside of flange X1,Y2 is XZ(4,1), XZ(4,2) = x,y
        ' # the inside of flange X2,Y2 is XZ(5,1), XZ(5,2) = x,y
        ' # XZ(6,1), XZ(6,2) = x,y at centre of web thickness
        xz(1, 1) = (-m_cy + (m_tw / 2.0#)) : xz(1, 2) = (-m_cx + (m_Depth / 2.0#))
        xz(2, 1) = (-m_cy + (m_tw + (b2 / 2.0#))) : xz(2, 2) = (-m_cx + (m_tw / 2.0#))

        '9 - 2 (9)	Second moment of area about x - axis
        ' get over missing fillet on thickness of web
        Ix1 = b2 * m_tw ^ 3 / 12.0# + b2 * m_tw * (m_cx - (m_tw / 2.0#)) ^ 2

        Ix2 = (m_tw * (m_Depth ^ 3) / 12.0#) + m_tw * m_Depth * ((m_Depth / 2.0#) - m_cx) ^ 2

        '9 - 2 (10)	Therefore, its second moment of area about the x - axis
        m_Ixx = Ix1 + Ix2

        '9 - 2 (11)	Second moment of area about y - axis
        ' get over missing fillet on thickness of web
        Iy1 = b1 * m_tw ^ 3 / 12.0# + b1 * m_tw * (m_cy - (m_tw / 2.0#)) ^ 2

        Iy2 = (m_tw * (m_BF1 ^ 3) / 12.0#) + m_tw * m_BF1 * ((m_BF1 / 2.0#) - m_cy) ^ 2

        '9 - 2 (12)	Therefore, its second moment of area about the y - axis
        m_Iyy = Iy1 + Iy2

        '9 - 2 (13)	Product moment of area
        ' = Product moment of web + product moment of flange
        m_Ixy = 0
        ' VB names are not case sensitive, so XZ here is the same array as xz filled above. Row 1
        ' is the web centre and row 2 the reduced leg centre, each weighted by its b() area.
        For i = 1 To 2
            m_Ixy = m_Ixy + (b(i) * XZ(i, 1) * XZ(i, 2))
        Next i
        '
        '9 - 2 (14)	Second moment of area about the k - axis
        Ixx_plus_IYY = (m_Ixx + m_Iyy) / 2.0#
        Ixx_MINUS_IYY = (m_Ixx - m_Iyy)
        ' This is the Mohr circle radius. Iuu is therefore never less than Ivv, and Iuu + Ivv
        ' always equals Ixx + Iyy.
        sqrt_Ixx_MINUS_IYY = Sqrt((Ixx_MINUS_IYY ^ 2) / 4.0# + m_Ixy ^ 2)
        m_Iuu = Ixx_plus_IYY + sqrt_Ixx_MINUS_IYY

        '9 - 2 (15)	Second moment of area about the v - axis
        m_Ivv = Ixx_plus_IYY - sqrt_Ixx_MINUS_IYY

        '9 - 2 (16)	Angle between the x and k axes
        If ((m_Iyy - m_Ixx) = 0) Then
            m_Theta = mPi / 4.0#
        Else
            ' Atan returns a value in (-pi/2, pi/2), so theta always falls in (-pi/4, pi/4) here.
            m_Theta = 0.5 * System.Math.Atan((2.0 * m_Ixy) / (m_Iyy - m_Ixx))
        End If

        '	Relative location between old and NEW Centroids
        ' #web is  XZ(3,1), XZ(3,2) = x,y
        ' #flange leg is  XZ(4,1), XZ(4,2) = x,y
        XZ(3, 1) = -m_cy : XZ(3, 2) = -m_cx + m_Depth
        XZ(4, 1) = -m_cy + m_BF1 : XZ(4, 2) = -m_cx
        XZ(5, 1) = -m_cy : XZ(5, 2) = -m_cx
        XZ(6, 1) = -m_cy + m_tw / 2.0# : XZ(6, 2) = -m_cx + m_tw / 2.0#

        '	Rotate the axes
        For i = 1 To 6
            XY(i, 1) = XZ(i, 1) * System.Math.Cos(m_Theta) + XZ(i, 2) * System.Math.Sin(m_Theta)
            XY(i, 2) = -XZ(i, 1) * System.Math.Sin(m_Theta) + XZ(i, 2) * System.Math.Cos(m_Theta)
        Next

        ' These six values must be read before the arrays are redimensioned below.
        m_c_uu1 = XY(3, 1)   'UU1
        m_c_vv1 = XY(3, 2)   'VV1
        m_c_uu2 = XY(4, 1)   'UU2
        m_c_vv2 = XY(4, 2)   'VV2
        m_c_uu3 = XY(5, 1)   'UU3
        m_c_vv3 = XY(5, 2)   'VV3


        'Radius of gyration about x - axis
        m_rxx = Math.Sqrt(m_Ixx / m_Area)
        'Radius of gyration about y - axis
        m_ryy = Math.Sqrt(m_Iyy / m_Area)
        ' Radius of gyration about u - axis
        m_ruu = Math.Sqrt(m_Iuu / m_Area)
        'Radius of gyration about v - axis
        m_rvv = Math.Sqrt(m_Ivv / m_Area)


        ' The 1 and 2 moduli use the fibre distances to the far toe and to the outer face
        ' respectively.
        m_Zxx1 = m_Ixx / (m_Depth - m_cx)
        m_Zxx2 = m_Ixx / (m_cx)
        m_Zyy1 = m_Iyy / (m_cy)
        m_Zyy2 = m_Iyy / (m_BF1 - m_cy)
        m_Zuu1 = m_Iuu / XY(3, 2)
        m_Zuu2 = m_Iuu / XY(4, 2)
        ' # because Zuu3 is on a central y-axis it has to be taken as (10% X1 column)
        'which is not quite Zero in a classic angle
        If (XY(5, 2) = 0) Then
            m_Zuu3 = 0
        Else
            m_Zuu3 = m_Iuu / XY(5, 2)
        End If

        'Vs now the other way ie colum1/X2
        m_Zvv1 = m_Ivv / XY(3, 1)
        m_Zvv2 = m_Ivv / XY(4, 1)
        m_Zvv3 = m_Ivv / XY(5, 1)

        ' Row 6 is the point where the mid-thickness lines of the two legs meet, expressed on the
        ' principal axes.
        m_w0 = XY(6, 1) 'Distance of new centroid from x-axis
        m_Z0 = XY(6, 2) 'Distance of new centroid from y-axis

        'Radius of gyration about the z - axis
        m_r0 = Sqrt((m_Z0 ^ 2) + (m_w0 ^ 2) + ((m_Iuu + m_Ivv) / m_Area))

        'Principal axes warping monosymetry											


        ' # initialise xz1(),xy1() co-ordinates centre of mass
        'on the 2 legs referred to old x.y axes
        ''9 - 2 (7)	STEP 4	Locate the origin of the new axes
        ''9 - 2 (8)	STEP 5	Calculate and tabulate the co - ordinates of the areas
        ''	and their centroids of the original section
        '	relative to the x and y axes
        ' for leg who's
        ReDim XZ(10, 2)
        ReDim XY(10, 2)
        ReDim IZ(10, 3)
        ReDim IY(10, 3)
        ' Each leg is cut into 10 strips. The first strip centre sits half a strip (Depth/20 or
        ' b2/20) in, and each next one is a full strip (Depth/10 or b2/10) further along.
        XZ(1, 1) = -m_cy + m_tw / 2.0# : XZ(1, 2) = -m_cx + m_Depth / 20.0#
        XY(1, 1) = -m_cy + m_tw + b2 / 20.0# : XY(1, 2) = -m_cx + m_tw / 2.0#

        'Loop for all 10 elements
        For i = 2 To 10
            XZ(i, 1) = XZ(1, 1) : XZ(i, 2) = XZ(i - 1, 2) + m_Depth / 10.0#
            XY(i, 1) = XY(i - 1, 1) + b2 / 10.0# : XY(i, 2) = XY(1, 2)
        Next i


        '	Relative location between old and new Centroids
        Alpha = -m_Theta
        '	Rotate the axes
        For i = 1 To 10
            IZ(i, 1) = XZ(i, 1) * System.Math.Cos(Alpha) - XZ(i, 2) * System.Math.Sin(Alpha)
            IZ(i, 2) = XZ(i, 1) * System.Math.Sin(Alpha) + XZ(i, 2) * System.Math.Cos(Alpha)
            IY(i, 1) = XY(i, 1) * System.Math.Cos(Alpha) - XY(i, 2) * System.Math.Sin(Alpha)
            IY(i, 2) = XY(i, 1) * System.Math.Sin(Alpha) + XY(i, 2) * System.Math.Cos(Alpha)

            'Area each division
            IZ(i, 3) = b(1) / 10.0#
            IY(i, 3) = b(2) / 10.0#

        Next i

        'At the end of this Table the following determinations can be completed

        deltaIa = 0.0#
        deltaIb = 0.0#

        'Ring of log angle web
        For i = 1 To 10
            ' Sums area times v times (u^2 + v^2) over the strips, the integral the monosymmetry
            ' constant needs.
            deltaIa = deltaIa + (IZ(i, 3) * IZ(i, 2) * (IZ(i, 1) ^ 2 + IZ(i, 2) ^ 2))
        Next i
        'Ring of log angle toes
        For i = 1 To 10
            deltaIb = deltaIb + (IY(i, 3) * IY(i, 2) * (IY(i, 1) ^ 2 + IY(i, 2) ^ 2))
        Next i
        'Monosymmetry Section Constant
        If m_BF1 = m_Depth Then
            m_Bw = 0
        Else
            ' The strip sum is divided by Iuu, then twice z0 (the corner point offset on the u
            ' axis) is subtracted.
            m_Bw = ((1 / m_Iuu * (deltaIa + deltaIb)) - 2 * m_Z0)
        End If

        ' Only the three inputs are logged. Each call appends them again, since the details text
        ' is never cleared.
        AddCalcDetails(" D = " & m_Depth)
        AddCalcDetails(" B = " & m_BF1)
        AddCalcDetails(" t = " & m_tw)

    End Sub


    ''' <summary>
    ''' Scales every stored result in place. "mm_in" multiplies lengths by 1/25.4 and "in_mm" by
    ''' 25.4. Any other string leaves the factor at 0 and zeroes every value. Units is not changed
    ''' here, and a second call with the same string scales again.
    ''' </summary>
    Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)

        Dim mmtoin As Double

        Select Case mm_in_OR_in_mm
            Case "mm_in"
                mmtoin = (0.03937007874015748#)
            Case "in_mm"
                mmtoin = 25.4
        End Select

        '
        m_Depth = m_Depth * mmtoin
        m_BF1 = m_BF1 * mmtoin
        m_tw = m_tw * mmtoin
        ' Each quantity is raised to the power of its dimension: area ^2, moduli ^3, second
        ' moments and torsion ^4, warping ^6. For example, 25.4^4 = 416231.4, so 1 in^4 becomes
        ' 416231.4 mm^4.
        m_Area = m_Area * mmtoin ^ 2
        m_cx = m_cx * mmtoin
        m_cy = m_cy * mmtoin
        m_Ixx = m_Ixx * mmtoin ^ 4
        m_Iyy = m_Iyy * mmtoin ^ 4
        m_Ixy = m_Ixy * mmtoin ^ 4
        m_Iuu = m_Iuu * mmtoin ^ 4
        m_Ivv = m_Ivv * mmtoin ^ 4
        m_rxx = m_rxx * mmtoin
        m_ryy = m_ryy * mmtoin
        m_ruu = m_ruu * mmtoin
        m_rvv = m_rvv * mmtoin
        m_c_uu1 = m_c_uu1 * mmtoin
        m_c_uu2 = m_c_uu2 * mmtoin
        m_c_uu3 = m_c_uu3 * mmtoin
        m_c_vv1 = m_c_vv1 * mmtoin
        m_c_vv2 = m_c_vv2 * mmtoin
        m_c_vv3 = m_c_vv3 * mmtoin
        m_Zxx1 = m_Zxx1 * mmtoin ^ 3
        m_Zxx2 = m_Zxx2 * mmtoin ^ 3
        m_Zyy1 = m_Zyy1 * mmtoin ^ 3
        m_Zyy2 = m_Zyy2 * mmtoin ^ 3
        m_Zuu1 = m_Zuu1 * mmtoin ^ 3
        m_Zuu2 = m_Zuu2 * mmtoin ^ 3
        m_Zuu3 = m_Zuu3 * mmtoin ^ 3
        m_Zvv1 = m_Zvv1 * mmtoin ^ 3
        m_Zvv2 = m_Zvv2 * mmtoin ^ 3
        m_Zvv3 = m_Zvv3 * mmtoin ^ 3
        m_Sxx = m_Sxx * mmtoin ^ 3
        m_Syy = m_Syy * mmtoin ^ 3
        m_Jtorsion = m_Jtorsion * mmtoin ^ 4
        m_EC_TorsionalConstant = m_EC_TorsionalConstant * mmtoin ^ 4
        m_Iwarping = m_Iwarping * mmtoin ^ 6
        ' The monosymmetry constant is a length, so it scales by the factor once.
        m_Bw = m_Bw * mmtoin
        m_w0 = m_w0 * mmtoin
        m_r0 = m_r0 * mmtoin
        m_Z0 = m_Z0 * mmtoin

    End Sub
    ' ENDSUB ConvertUnits

End Class
