Public Class cSectionProps
	Private mB As Double
	Private mD As Double
	Private mT As Double
	Private mGap As Double
	Private mShape As String
	Private mArea As Double

	Private mAreaV As Double
	Private mI_1 As Double
	Private mI_2 As Double
	Private mWel_1 As Double
	Private mWel_2 As Double
	Private mWpl_1 As Double
	Private mWpl_2 As Double

	''' <summary>
	''' Matches Math.PI to double precision.
	''' </summary>
	Private mPi As Double = 3.141592653589793
	'**************************************
	'Properties
	Public WriteOnly Property Breadth() As Double
		Set(ByVal Value As Double)
			mB = Value 'assign the value somewhere private in the class
		End Set
	End Property

	Public WriteOnly Property Depth() As Double
		Set(ByVal Value As Double)
			mD = Value 'assign the value somewhere private in the class
	
		End Set
	End Property

	Public WriteOnly Property Thickness() As Double
		Set(ByVal Value As Double)
			mT = Value 'assign the value somewhere private in the class
		End Set
	End Property

	' ......................really only the output needs to be proptertied
	Public ReadOnly Property Area() As Double
		Get
			Return mArea
		End Get
	End Property

	Public ReadOnly Property AreaV() As Double
		Get
			Return mAreaV
		End Get
	End Property

	Public ReadOnly Property Wel_1() As Double
		Get
			Return mWel_1
		End Get
	End Property

	Public ReadOnly Property Wel_2() As Double
		Get
			Return mWel_2
		End Get
	End Property

	Public ReadOnly Property Wpl_1() As Double
		Get
			Return mWpl_1
		End Get
	End Property

	Public ReadOnly Property Wpl_2() As Double
		Get
			Return mWpl_2
		End Get
	End Property

	''' <summary>
	''' Breadth, Depth and Thickness must be set before this call. Only "RHS" in any letter case
	''' takes the rectangular path; every other string, "CHS" included, takes the circular one. A
	''' Nothing shape throws at ToUpper.
	''' </summary>
	Public Sub GetProperties(ByVal shape_RHS_O As String, Optional ByVal gap As Double = 0)
		' shape = CHS or RHS
		mShape = shape_RHS_O

		mGap = gap
		' we don't pass the thickness to this functio,  because it is defined above
		' in the properties straight from the form.
		If mShape.ToUpper = "RHS" Then
			RHSproperties(mD, mB, mT)
		Else
			CHSproperties(mD, mT)
		End If
	End Sub

	Private Sub CHSproperties(ByVal D As Double, ByVal t As Double)
		' Shear area of a circular section: D=100, t=5 gives 1000.
		mAreaV = 2 * D * t
		mArea = mPi / 4 * (D ^ 2 - (D - 2 * t) ^ 2)
		mI_1 = mPi / 64 * (D ^ 4 - (D - 2 * t) ^ 4) : mI_2 = mI_1
		mWel_1 = mI_1 / (D / 2) : mWel_2 = mWel_1
		mWpl_1 = (D ^ 3 - (D - 2 * t) ^ 3) / 6 : mWpl_2 = mWpl_1
	End Sub


	Private Sub RHSproperties(ByVal D As Double, ByVal B As Double, ByVal t As Double)


		Dim DB As Double ' D breadth for short side of RHS

		Dim d1 As Double

		' d1 and DB are the outer and inner corner sizes as multiples of t: t=5 gives 10 and 5,
		' t=8 gives 20 and 12, t=12 gives 36 and 24. Only a NaN thickness reaches Case Else, which
		' leaves both at zero.
		Select Case t
			Case Is <= 6
				d1 = 2 * t
				DB = 1 * t
			Case Is <= 10
				d1 = 2.5 * t
				DB = 1.5 * t
			Case Is > 10
				d1 = 3 * t
				DB = 2 * t
			Case Else
		End Select
		' Worked example: B=D=100, t=5 gives 2*5*190 - 0.8584*(100-25) = 1900 - 64.4 = 1835.6.
		mArea = 2 * t * (B + D - 2 * t) - (4 - mPi) * (d1 ^ 2 - DB ^ 2)

		Dim mp1 As Double : Dim mq1 As Double  'first moment of area of each id corner about its 2nd axis
		Dim mJ As Double

		' (1 - pi/4)*d1^2 is the area of one corner fillet: d1=10 gives 21.46.
		mp1 = (1 - mPi / 4) * d1 ^ 2	'1st mom of area of each corner
		mq1 = (1 - mPi / 4) * DB ^ 2	'1st mom of area of each corner
		' The coefficient is about 0.00754, so d1=10 gives 75.4 per corner.
		mJ = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * d1 ^ 4
		Dim mJ_DB As Double
		mJ_DB = (1 / 3 - mPi / 16 - 1 / (36 - 9 * mPi)) * DB ^ 4
		Dim mm1 As Double : Dim mp As Double 'distance from wall centre of gravity
		' The factor (10-3pi)/(12-3pi) is about 0.2234: with D=200 and d1=10 this gives 100 - 2.23
		' = 97.77.
		mm1 = D / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * d1
		mp = (D - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * DB

		Dim mIConst As Double : Dim mIplate As Double : Dim mIcorner As Double
		mIConst = B * D ^ 3 / 12 - (B - 2 * t) * (D - 2 * t) ^ 3 / 12

		mIplate = 4 * (mJ + mp1 * mm1 ^ 2)
		mIcorner = 4 * (mJ_DB + mq1 * mp ^ 2)

		mI_1 = mIConst - mIplate + mIcorner

		Dim mWpl As Double : Dim m35 As Double : Dim mWcorner As Double
		mWpl = B * D ^ 2 / 4 - (B - 2 * t) * (D - 2 * t) ^ 2 / 4

		m35 = 4 * mp1 * mm1
		mWcorner = 4 * mq1 * mp

		mWpl_1 = mWpl - m35 + mWcorner

		'now do the second axis
		' notice that dimensions and forumlae change because it is the minor axis.
		mm1 = B / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * d1
		mp = (B - 2 * t) / 2 - (10 - 3 * mPi) / (12 - 3 * mPi) * DB


		mIConst = D * B ^ 3 / 12 - (D - 2 * t) * (B - 2 * t) ^ 3 / 12

		mIplate = 4 * (mJ + mp1 * mm1 ^ 2)
		mIcorner = 4 * (mJ_DB + mq1 * mp ^ 2)

		mI_2 = mIConst - mIplate + mIcorner

		mWpl = D * B ^ 2 / 4 - (D - 2 * t) * (B - 2 * t) ^ 2 / 4


		m35 = 4 * mp1 * mm1
		mWcorner = 4 * mq1 * mp

		mWpl_2 = mWpl - m35 + mWcorner

		mWel_1 = mI_1 / (D / 2)
		mWel_2 = mI_2 / (B / 2)


		'shear areas:
		' shear area axis 1 parralel to D for bending about axis 1
		Dim bm As Double
		' With mGap = 0, bm = 1 and the shear area is (2D + B)t, e.g. D=200, B=100, t=10 gives
		' 5000. With mGap = t, bm = sqrt(3/7), about 0.655.
		bm = Math.Sqrt(1 / (1 + 4 * mGap ^ 2 / (3 * t ^ 2)))
		mAreaV = (2 * D + bm * B) * t
	End Sub


End Class
