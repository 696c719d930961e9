''' <summary>
''' Tests three shared helpers with no main window: steel yield and tensile strengths at the
''' thickness band edges of several material codes and unit systems, a descending sort of a 1-based
''' matrix that moves whole rows, and Enter acting as Tab in a text box.
''' </summary>
Public Class HelpersTests

    <Fact>
    Public Sub YieldAndTensileFallAtTheBandEdgesOfEachCode()
        Dim y As New cSteelYield
        y.Grade = "S 355"
        y.thickness = 16
        Assert.Equal(355, y.FyEN10025)
        Assert.Equal(470, y.FuEN10025)
        ' Each thickness sits just past a band edge, so the test shows which side owns the edge:
        ' 16 mm still gives 355, 16.1 mm gives 345.
        y.thickness = 16.1
        Assert.Equal(345, y.FyByMaterialCode("EN10025"))
        y.thickness = 100.1
        Assert.Equal(450, y.FuEN10025)

        ' BS 5950-1:2000 Table 9; S 235 is not in it: py = Ys but not above Us/1.2 (3.1.1).
        y.Grade = "S 275"
        y.thickness = 40
        Assert.Equal(265, y.FyByMaterialCode("BS5950_2000"))
        y.thickness = 40.1
        Assert.Equal(255, y.FyByMaterialCode("BS5950_2000"))
        y.Grade = "S 235"
        Assert.Equal(215, y.FyByMaterialCode("BS5950_2000"))

        ' AISC in US units (inches, ksi): A36 drops from 36 to 32 ksi above 8 in.
        y.OutputUnits = "US"
        y.thickness = 8
        Assert.Equal(36, y.FyByMaterialCode("AISC"))
        y.thickness = 8.1
        Assert.Equal(32, y.FyByMaterialCode("AISC"))
        ' EN values converted: 0.5 in = 12.7 mm gives 235 N/mm2 in ksi.
        y.thickness = 0.5
        Assert.Equal(235 / 6.894757, y.FyEN10025, 6)
    End Sub

    <Fact>
    Public Sub MatrixSortDescendCarriesEachRowAndKeepsTies()
        ' Row and column 0 stay unused; column 1 is the sort key and column 2 holds each row's
        ' starting number.
        Dim a(4, 2) As Double
        Dim ir() As Double = {0, 0.5, 0.9, 0.5, 1.2}
        For i As Integer = 1 To 4
            a(i, 1) = ir(i)
            a(i, 2) = i
        Next
        Dim s As New cArraySorting
        s.MatrixSort(a, 4, "descend", 2, 1)
        Assert.Equal({1.2, 0.9, 0.5, 0.5}, {a(1, 1), a(2, 1), a(3, 1), a(4, 1)})
        ' The two 0.5 keys from rows 1 and 3 stay in that order.
        Assert.Equal({4.0, 2.0, 1.0, 3.0}, {a(1, 2), a(2, 2), a(3, 2), a(4, 2)})
    End Sub

    <Fact>
    Public Sub EnterInATextBoxMovesOnAsTab()
        Dim f As New Form
        Dim t1 As New TextBox With {.TabIndex = 0}
        Dim t2 As New TextBox With {.TabIndex = 1, .Top = 30}
        f.Controls.Add(t1)
        f.Controls.Add(t2)
        f.Show()
        f.Activate()
        t1.Focus()
        ' Lets focus reach t1 before the key press is handled.
        Application.DoEvents()
        Dim e As New KeyPressEventArgs(Chr(13))
        General1.KeyPress_TAB(e)
        Assert.True(e.Handled)
        Assert.Same(t2, f.ActiveControl)
        f.Close()
    End Sub

End Class
