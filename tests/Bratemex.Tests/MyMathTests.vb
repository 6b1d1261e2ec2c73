Imports System.Globalization
Imports System.Threading
Imports Bratemex
Imports Meta.Numerics.Matrices
Imports Xunit

Public Class MyMathTests
    ''' <summary>
    ''' The invariant culture makes every number text use a dot; each test gets a new instance, so
    ''' each starts from it.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
    End Sub

    <Fact>
    Public Sub RandomHelpersStayWithinTheirRanges()
        For i As Integer = 1 To 200
            ' 200 draws check that only −1 or 1 comes out, and only the two integers around 2.3.
            Assert.Contains(MyMath.RandomSign(), {-1, 1})
            Assert.Contains(MyMath.RoundToIntegerRandomly(2.3), {2, 3})
        Next
        Assert.Equal(5, MyMath.RoundToIntegerRandomly(5.0))
        ' A third argument of 1 picks the first value and 0 the second; 1.5 gives Nothing.
        Assert.Equal("a", MyMath.RandomSelector("a", "b", 1))
        Assert.Equal("b", MyMath.RandomSelector("a", "b", 0))
        Assert.Null(MyMath.RandomSelector("a", "b", 1.5))
        Dim n1, n2 As Double
        ' With the third argument 0, both outputs equal the fourth, 5.
        MyMath.NormalRandom(n1, n2, 0, 5)
        Assert.Equal(5.0, n1)
        Assert.Equal(5.0, n2)
        ' The expected value is 2·e^(−0.5), compared to 12 decimal places.
        Assert.Equal(2 * Math.Exp(-0.5), MyMath.GaussFunction(2, 4, 1, 3), 12)
    End Sub

    <Fact>
    Public Sub RoundingAndNumberText()
        ' Three significant digits turn 54856.49 into 54900; zero stays 0 and NaN stays NaN.
        Assert.Equal(54900.0, MyMath.RoundToValNum(54856.4897857456, 3))
        Assert.Equal(0.0, MyMath.RoundToValNum(0, 3))
        Assert.True(Double.IsNaN(MyMath.RoundToValNum(Double.NaN, 3)))
        ' Significant digits count from the first nonzero digit, so 0.012345 becomes "0.0123".
        Assert.Equal("0.0123", MyMath.RoundToValNumTXT(0.012345, 3))
        Assert.Equal("54900", MyMath.RoundToValNumTXT(54856.49, 3))
        ' RoundTXT pads with zeros to the given number of places, and 2.5 at zero places reads
        ' "2", not "3".
        Assert.Equal("2.500", MyMath.RoundTXT(2.5, 3))
        Assert.Equal("2", MyMath.RoundTXT(2.5, 0))
        Assert.Equal("2.50", MyMath.RoundTXTDot(2.5, 2))
        Try
            ' Under the Czech culture the expected text has a comma, and Finally restores the
            ' invariant culture for the asserts after it.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("cs-CZ")
            Assert.Equal("2,00", MyMath.RoundTXTDot(2, 2))
        Finally
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        End Try
        ' Order is the power of ten below the value: log10(0.05) ≈ −1.3, which gives −2, and 0
        ' gives Integer.MinValue.
        Assert.Equal(2, MyMath.Order(999))
        Assert.Equal(-2, MyMath.Order(0.05))
        Assert.Equal(Integer.MinValue, MyMath.Order(0))
    End Sub

    <Fact>
    Public Sub ArraysAndSums()
        Dim index As Integer = -1
        ' With 9.0 passed, 9 itself is not returned: the result is 7, and index 1 points to the
        ' first of the two sevens.
        Assert.Equal(7.0, MyMath.MaxPole({3.0, 7.0, 7.0, 9.0}, index, 9.0))
        Assert.Equal(1, index)
        Assert.Equal(3.0, MyMath.MinPole({3.0, 7.0, 9.0}, index))
        Assert.Equal(0, index)
        Assert.Equal(Double.NegativeInfinity, MyMath.MaxPole(New Double(,) {{1, 2}, {3, 4}}, 1))
        Assert.Equal(2.0, MyMath.MinPole(New Double(,) {{1, 2}, {3, 4}}, 1))
        Assert.Equal(5.0, MyMath.Sum({1.0, 2.0, 3.0, 4.0}, 0, 2, 1.0))
        Dim average As Double
        ' The mean is 2, so the squared deviations are 1 + 0 + 1 = 2, and the mean comes back
        ' through the ByRef argument.
        Assert.Equal(2.0, MyMath.SumaCtvercuOdchylek({1.0, 2.0, 3.0}, average))
        Assert.Equal(2.0, average)
        Dim deviations(2) As Double
        average = 1
        ' The given average of 1 is used as it stands, giving deviations 0, 1, 2 and a sum of 3.
        Assert.Equal(3.0, MyMath.SumaOdchylek({1.0, 2.0, 3.0}, deviations, average, True))
        Assert.Equal({0.0, 1.0, 2.0}, deviations)
        Dim values() As Double = {3, 1, 3, 2, 1}
        ' True drops duplicates, so five values shrink to three; the Single array sorted with
        ' False keeps both twos.
        MyMath.SortArray(values, True)
        Assert.Equal({1.0, 2.0, 3.0}, values)
        Dim singles() As Single = {2, 2, 1}
        MyMath.SortArray(singles, False)
        Assert.Equal({1.0F, 2.0F, 2.0F}, singles)
        ' Searching indices 0 to 4 finds 7 at 3; a missing value returns False and sets the index
        ' to 0.
        Assert.True(MyMath.findValueIndexInSortedArray(7, {1.0, 3.0, 5.0, 7.0, 9.0}, index, 0, 4))
        Assert.Equal(3, index)
        Assert.False(MyMath.findValueIndexInSortedArray(4, {1.0, 3.0, 5.0, 7.0, 9.0}, index, 0, 4))
        Assert.Equal(0, index)
        ' The stored Singles match only a Single widened to Double, because plain 0.1 differs from
        ' CDbl(0.1F).
        Assert.True(MyMath.findValueIndexInSortedArray(CDbl(0.1F), {0.1F, 0.2F}, index, 0, 1))
        Assert.False(MyMath.findValueIndexInSortedArray(0.1, {0.1F, 0.2F}, index, 0, 1))
        ' NextNum returns the first element above 5, which is 7.
        Assert.Equal(7.0, MyMath.NextNum(5, {4.0, 7.0, 9.0}))
    End Sub

    <Fact>
    Public Sub CalendarHelpers()
        ' Month numbers wrap, so 13 is January and 0 is December; form 2 gives another form of the
        ' name, and form 3 gives "".
        Assert.Equal("Leden", MyMath.MesicName(1, 1))
        Assert.Equal("ledna", MyMath.MesicName(13, 2))
        Assert.Equal("Prosinec", MyMath.MesicName(0, 1))
        Assert.Equal("", MyMath.MesicName(3, 3))
        Dim uiCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            ' The UI culture is saved and restored around this call in case the culture argument
            ' changes it.
            Assert.Equal("May", MyMath.MesicName(5, 1, "en-US"))
        Finally
            Thread.CurrentThread.CurrentUICulture = uiCulture
        End Try
        Assert.Equal(28, MyMath.DnuVMesici(2))
        Assert.Equal(31, MyMath.DnuVMesici(12))
        Assert.Equal(30, MyMath.DnuVMesici(13))
        ' Modulo returns 1 to 12 instead of 0 to 11, so 24 gives 12 and 13 gives 1.
        Assert.Equal(12.0, MyMath.Modulo(24, 12))
        Assert.Equal(1.0, MyMath.Modulo(13, 12))
        ' The value must lie within one day's count of seconds, 0 to 24·3600 − 1.
        Assert.InRange(MyMath.time(), 0, 86399)
    End Sub

    <Fact>
    Public Sub SaturationPressureAndItsInverse()
        ' At 20 degrees the pressure is about 2337, at 0 degrees exactly 610.5, and T_sat undoes
        ' P_sat to 9 decimal places.
        Assert.Equal(2337, MyMath.P_sat(20), 0)
        Assert.Equal(610.5, MyMath.P_sat(0), 9)
        Assert.Equal(20, MyMath.T_sat(MyMath.P_sat(20)), 9)
        Assert.Equal(-10, MyMath.T_sat(MyMath.P_sat(-10)), 9)
    End Sub

    <Fact>
    Public Sub QuadraticEquation()
        ' For x² − 3x + 2 the larger root, 2, comes first; for 1.02 the discriminant is 4 − 4.08 =
        ' −0.08.
        Assert.Equal({2.0, 1.0}, MyMath.solveQuadraticEq(1, -3, 2))
        ' A discriminant down to -0.1 counts as zero: a double root.
        Assert.Equal({-1.0, -1.0}, MyMath.solveQuadraticEq(1, 2, 1.02))
        ' x² + 1 has discriminant −4, well past the tolerance, so an exception naming d2 < 0 is
        ' raised.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() MyMath.solveQuadraticEq(1, 0, 1))
        Assert.Contains("d2 < 0", ex.Message)
        ' With a = 0 the equation is linear, 2x − 4 = 0, and its root 2 is returned as the third
        ' of three elements.
        Dim linear() As Double = MyMath.solveQuadraticEq(0, 2, -4)
        Assert.Equal(3, linear.Length)
        Assert.Equal(2.0, linear(2))
    End Sub

    <Fact>
    Public Sub LinearEquationsAreSolvedThroughTheLUDecomposition()
        ' The zero in the corner needs a row exchange.
        Dim A As New SquareMatrix(3)
        ' The solution (1, 1, 2) checks row by row: 0 + 2 + 2 = 4, 1 + 1 + 2 = 4, 2 + 1 + 6 = 9.
        Dim rows(,) As Double = {{0, 2, 1}, {1, 1, 1}, {2, 1, 3}}
        For r As Integer = 0 To 2
            For c As Integer = 0 To 2
                A(r, c) = rows(r, c)
            Next
        Next
        Dim x As ColumnVector = MyMath.SolveLinearEquations(A, New ColumnVector(4, 4, 9))
        Assert.Equal(1.0, x(0), 12)
        Assert.Equal(1.0, x(1), 12)
        Assert.Equal(2.0, x(2), 12)
        Dim singular As New SquareMatrix(2)
        ' An all-zero matrix and a right-hand side of the wrong length must both throw.
        Assert.ThrowsAny(Of Exception)(Function() MyMath.SolveLinearEquations(singular, New ColumnVector(1, 1)))
        Assert.ThrowsAny(Of Exception)(Function() MyMath.SolveLinearEquations(A, New ColumnVector(1, 1)))
    End Sub

    <Fact>
    Public Sub ComplexArithmetic()
        Dim a As New MyMath.Complex(1, 2), b As New MyMath.Complex(3, -1)
        Assert.Equal("5 + 5 i", (a * b).ToString())
        ' Dividing the product by b gives a back exactly.
        Assert.Equal("1 + 2 i", ((a * b) / b).ToString())
        Assert.Equal("4 + 1 i", (a + b).ToString())
        Assert.Equal("-2 + 3 i", (a - b).ToString())
        Assert.Equal("2 + 4 i", (a * 2.0).ToString())
        Assert.Equal("0.5 + 1 i", (a / 2.0).ToString())
        ' A negative imaginary part is written with a minus and its absolute value, and
        ' String.Format gives the same text.
        Assert.Equal("1 - 2.5 i", New MyMath.Complex(1, -2.5).ToString())
        Assert.Equal("(1 - 2.5 i)", String.Format("({0})", New MyMath.Complex(1, -2.5)))
        Assert.Equal(5.0, New MyMath.Complex(3, 4).Modul)
        ' The expected angles are 0 or negative: i gives −3π/2 and −1 gives −π.
        Assert.Equal(-3 * Math.PI / 2, New MyMath.Complex(0, 1).PsiRad, 12)
        Assert.Equal(-Math.PI, New MyMath.Complex(-1, 0).PsiRad, 12)
        Assert.Equal(0.0, New MyMath.Complex(0, 0).PsiRad)
    End Sub

    <Fact>
    Public Sub TextHelpers()
        Dim diacritics As Boolean
        ' Holic replaces the text and reports through its ByRef flag whether anything was
        ' replaced; Nothing stays Nothing.
        Assert.Equal("caj", MyMath.Holic("čaj", "č", "c", diacritics))
        Assert.True(diacritics)
        Assert.Equal("tea", MyMath.Holic("tea", "č", "c", diacritics))
        Assert.False(diacritics)
        Assert.Null(MyMath.Holic(Nothing, "č", "c"))
        Assert.Equal("3.5", MyMath.CarkaToDot("3,5"))
        ' Each element is converted, and one that already has a dot is unchanged.
        Assert.Equal({"1.5", "2.5"}, MyMath.CarkaToDot({"1,5", "2.5"}))
        ' Letters are dropped while digits and the comma stay, so "a1,5b2" becomes "1,52".
        Assert.Equal("1,52", MyMath.ExtractNumbers("a1,5b2"))
    End Sub

    <Fact>
    Public Sub ValuesOutsideTheIntervalMoveToTheNearerLimit()
        Dim value As Double = 5
        ' A value inside the interval is left alone and returns False; values outside move to the
        ' nearer limit and return True, even with the limits given in reverse order.
        Assert.False(MyMath.OmezitHodnotuNaInterval(value, 0, 10))
        Assert.Equal(5.0, value)
        value = -3
        Assert.True(MyMath.OmezitHodnotuNaInterval(value, 0, 10))
        Assert.Equal(0.0, value)
        value = 15
        Assert.True(MyMath.OmezitHodnotuNaInterval(value, 10, 0))
        Assert.Equal(10.0, value)
    End Sub

    <Fact>
    Public Sub NaNInfinityAndEquality()
        Assert.True(MyMath.IsNANorInf(Double.NaN))
        Assert.True(MyMath.IsNANorInf(Double.NegativeInfinity))
        ' Strings are converted to numbers, so "1.5" is finite, Nothing gives False, and "abc"
        ' fails the conversion.
        Assert.False(MyMath.IsNANorInf("1.5"))
        Assert.False(MyMath.IsNANorInf(Nothing))
        Assert.Throws(Of InvalidCastException)(Function() MyMath.IsNANorInf("abc"))
        ' A difference of 1e-6 still counts as equal and 0.1 does not; NaN never equals NaN.
        Assert.True(MyMath.AreEqual(1, 1.000001F))
        Assert.False(MyMath.AreEqual(1, 1.1F))
        Assert.False(MyMath.AreEqual(Single.NaN, Single.NaN))
    End Sub
End Class
