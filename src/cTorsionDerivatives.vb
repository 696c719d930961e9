''' <summary>
''' Twist φ and its derivatives at x along a beam under torsion, from the mixed torsion equation
''' G.It.φ' - E.Iw.φ''' = T(x) with G = E/2.6 and a = (E.Iw/G.It)^0.5, for the ten load cases of
''' the torsion window (SCI P385 Appendix C). Units N and mm; Torque is the applied torque in N.mm,
''' for the distributed cases the total torque on the span. x is measured from the left end.
''' Supports: fork = twist prevented, warping free (φ = φ'' = 0); fixed = twist and warping
''' prevented (φ = φ' = 0); free = no restraint (φ'' = 0, no torque).
''' </summary>
Public Class cTorsionDerivatives

    Private mEyoung As Double
    Private mS As cSectionProperties
    Private mL As Double
    Private mAlpha As Double
    Private mZ As Double
    Private mT As Double
    Private mLoadCase As Integer
    Private mP0 As Double, mP1 As Double, mP2 As Double, mP3 As Double

    Public WriteOnly Property Youngs_modulus As Double
        Set(value As Double)
            mEyoung = value
        End Set
    End Property
    Public WriteOnly Property Section As cSectionProperties
        Set(value As cSectionProperties)
            mS = value
        End Set
    End Property
    Public WriteOnly Property LengthOfBeam As Double
        Set(value As Double)
            mL = value
        End Set
    End Property
    Public WriteOnly Property Alpha As Double
        Set(value As Double)
            mAlpha = value
        End Set
    End Property
    Public WriteOnly Property Z_distance As Double
        Set(value As Double)
            mZ = value
        End Set
    End Property
    Public WriteOnly Property Torque As Double
        Set(value As Double)
            mT = value
        End Set
    End Property
    Public WriteOnly Property LoadCase As Integer
        Set(value As Integer)
            mLoadCase = value
        End Set
    End Property
    Public ReadOnly Property P0 As Double
        Get
            Return mP0
        End Get
    End Property
    Public ReadOnly Property P1 As Double
        Get
            Return mP1
        End Get
    End Property
    Public ReadOnly Property P2 As Double
        Get
            Return mP2
        End Get
    End Property
    Public ReadOnly Property P3 As Double
        Get
            Return mP3
        End Get
    End Property

    Public Sub GetDerivatives()
        Dim GIt As Double = mEyoung / 2.6 * mS.Jtorsion
        Dim lam As Double = Math.Sqrt(GIt / (mEyoung * mS.Iwarping))   ' 1/a
        Dim L As Double = mL
        Dim x As Double = mZ
        Dim lx As Double = lam * x
        Dim aL As Double = lam * L
        Dim k As Double = mT / GIt          ' point torque cases
        Dim kt As Double = mT / L / GIt     ' uniform torque t = T/L
        Dim th As Double

        Select Case mLoadCase
            Case 1
                ' Fork at x = 0, free end at x = L, point torque T at the free end: St Venant only
                SetP(k * x, k, 0, 0)
            Case 2, 7
                ' Case 2: fixed at x = 0; at x = L the end rotates about X but cannot warp
                ' (φ'(L) = 0), point torque T there. Case 7: fixed at x = 0, free end at x = L,
                ' point torque T at the free end. φ' = T/GIt (1 - cosh λx + th sinh λx)
                If mLoadCase = 2 Then th = Math.Tanh(aL / 2) Else th = Math.Tanh(aL)
                SetP(k * (x - Math.Sinh(lx) / lam + th * (Math.Cosh(lx) - 1) / lam), k * (1 - Math.Cosh(lx) + th * Math.Sinh(lx)),
                     k * lam * (th * Math.Cosh(lx) - Math.Sinh(lx)), k * lam ^ 2 * (th * Math.Sinh(lx) - Math.Cosh(lx)))
            Case 3, 5
                ' Case 3: forks at both ends, point torque T at α.L.
                ' Case 5: fixed at both ends, point torque T at α.L.
                ' Worked from the nearer end: u = x left of the torque, u = L - x right of it.
                If x <= mAlpha * L Then
                    SpanPointTorque(x, mAlpha, lam, GIt, mLoadCase = 5)
                Else
                    SpanPointTorque(L - x, 1 - mAlpha, lam, GIt, mLoadCase = 5)
                    mP1 = -mP1
                    mP3 = -mP3
                End If
            Case 4
                ' Forks at both ends, uniformly distributed torque t = T/L
                th = Math.Tanh(aL / 2)
                SetP(kt * (x * (L - x) / 2 + (Math.Cosh(lx) - th * Math.Sinh(lx) - 1) / lam ^ 2), kt * (L / 2 - x + (Math.Sinh(lx) - th * Math.Cosh(lx)) / lam),
                     kt * (Math.Cosh(lx) - th * Math.Sinh(lx) - 1), kt * lam * (Math.Sinh(lx) - th * Math.Cosh(lx)))
            Case 6
                ' Fixed at both ends, uniformly distributed torque t = T/L
                Dim m As Double = lam * (x - L / 2)
                Dim sh As Double = Math.Sinh(aL / 2)
                SetP(kt / 2 * (x * (L - x) + L / lam * (Math.Cosh(m) - Math.Cosh(aL / 2)) / sh), kt / 2 * (L - 2 * x + L * Math.Sinh(m) / sh),
                     kt / 2 * (L * lam * Math.Cosh(m) / sh - 2), kt / 2 * L * lam ^ 2 * Math.Sinh(m) / sh)
            Case 8
                ' Fixed at x = 0, free end at x = L, uniformly distributed torque t = T/L
                Dim kk As Double = (1 + aL * Math.Sinh(aL)) / (lam * Math.Cosh(aL))
                SetP(kt * (L * x - x ^ 2 / 2 - L * Math.Sinh(lx) / lam + kk * (Math.Cosh(lx) - 1) / lam), kt * (L - x - L * Math.Cosh(lx) + kk * Math.Sinh(lx)),
                     kt * (kk * lam * Math.Cosh(lx) - L * lam * Math.Sinh(lx) - 1), kt * lam ^ 2 * (kk * Math.Sinh(lx) - L * Math.Cosh(lx)))
            Case 9
                ' Fixed at x = 0, fork at x = L, uniformly distributed torque t = T/L
                Dim d As Double = 2 * lam ^ 2 * (aL * Math.Cosh(aL) - Math.Sinh(aL))
                Dim c As Double = kt * (aL ^ 2 * Math.Sinh(aL) + 2 * aL - 2 * Math.Sinh(aL)) / d
                Dim dd As Double = -kt * (aL ^ 2 * Math.Cosh(aL) - 2 * Math.Cosh(aL) + 2) / d
                Dim b As Double = kt * lam * (aL * Math.Sinh(aL) - 2 * Math.Cosh(aL) + 2) / d
                SetP(kt * x * (L - x) / 2 + c * (Math.Cosh(lx) - 1) + b * x + dd * Math.Sinh(lx), kt * (L / 2 - x) + lam * (c * Math.Sinh(lx) + dd * Math.Cosh(lx)) + b,
                     lam ^ 2 * (c * Math.Cosh(lx) + dd * Math.Sinh(lx)) - kt, lam ^ 3 * (c * Math.Sinh(lx) + dd * Math.Cosh(lx)))
            Case 10
                ' Forks at both ends, torque varying linearly from 0 at x = 0 to t0 = 2T/L at x = L
                Dim k0 As Double = 2 * mT / L / GIt
                Dim s As Double = Math.Sinh(aL)
                SetP(k0 * ((L ^ 2 * x - x ^ 3) / (6 * L) + (Math.Sinh(lx) / s - x / L) / lam ^ 2), k0 * ((L ^ 2 - 3 * x ^ 2) / (6 * L) + (lam * Math.Cosh(lx) / s - 1 / L) / lam ^ 2),
                     k0 * (Math.Sinh(lx) / s - x / L), k0 * (lam * Math.Cosh(lx) / s - 1 / L))
            Case Else
                SetP(0, 0, 0, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Point torque T on a span at fraction fa from the end u is measured from (fa.L >= u);
    ''' be = 1 - fa. Forks: φ = T/GIt (be.u - sinh(λ.be.L) sinh(λu) / (λ sinh λL)).
    ''' Fixed ends: φ = C (cosh λu - 1) + D (sinh λu - λu).
    ''' </summary>
    Private Sub SpanPointTorque(u As Double, fa As Double, lam As Double, GIt As Double, fixedEnds As Boolean)
        Dim be As Double = 1 - fa
        Dim aL As Double = lam * mL, p As Double = aL * fa, q As Double = aL * be
        Dim lu As Double = lam * u
        Dim k As Double = mT / GIt
        If fixedEnds Then
            Dim d As Double = lam * (aL * Math.Sinh(aL) - 2 * Math.Cosh(aL) + 2)
            Dim c As Double = -k * (aL * Math.Cosh(q) - be * aL * Math.Cosh(aL) - fa * aL + Math.Sinh(aL) - Math.Sinh(p) - Math.Sinh(q)) / d
            Dim dd As Double = k * (Math.Cosh(aL) - Math.Cosh(p) + Math.Cosh(q) - 1 - be * aL * Math.Sinh(aL)) / d
            SetP(c * (Math.Cosh(lu) - 1) + dd * (Math.Sinh(lu) - lu), lam * (c * Math.Sinh(lu) + dd * (Math.Cosh(lu) - 1)),
                 lam ^ 2 * (c * Math.Cosh(lu) + dd * Math.Sinh(lu)), lam ^ 3 * (c * Math.Sinh(lu) + dd * Math.Cosh(lu)))
        Else
            Dim r As Double = Math.Sinh(q) / Math.Sinh(aL)
            SetP(k * (be * u - r * Math.Sinh(lu) / lam), k * (be - r * Math.Cosh(lu)), -k * r * lam * Math.Sinh(lu), -k * r * lam ^ 2 * Math.Cosh(lu))
        End If
    End Sub

    Private Sub SetP(p0 As Double, p1 As Double, p2 As Double, p3 As Double)
        mP0 = p0
        mP1 = p1
        mP2 = p2
        mP3 = p3
    End Sub

End Class
