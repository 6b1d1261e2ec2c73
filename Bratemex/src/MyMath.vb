Imports System.Math
Imports System.Globalization
Imports System.Threading
''' <summary>
''' Rnd is one System.Random shared by every random helper here. Random instances are not
''' thread-safe, so concurrent callers must synchronise.
''' </summary>
Public Module MyMath
    ''' <summary>
    ''' Reprezentuje Not A Number (Nedefinované číslo). To je typicky hodnota, která vznikne dělením 0/0 nebo odmocněním záporného čísla.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NaN As Double = System.Double.NaN
    ''' <summary>
    ''' Představuje nejbližší kladnou hodnotu nekonečna double. Tato hodnota je konstantní.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Infinity As Double = System.Double.PositiveInfinity
    ''' <summary>
    ''' Generátor náhodných čísel
    ''' </summary>
    ''' <remarks></remarks>
    Public Rnd As New Random
    ''' <summary>
    ''' Vrací dvě náhodná čísla: Norm1, Norm2 spojité v intervalu <-infinity, infinity> s gaussovským rozdělením s parametry Sigma a Mean
    ''' </summary>
    ''' <param name="Norm1"></param>
    ''' <param name="Norm2"></param>
    ''' <param name="Sigma"></param>
    ''' <param name="Mean"></param>
    ''' <remarks></remarks>
    Public Sub NormalRandom(ByRef Norm1 As Double, ByRef Norm2 As Double, Optional ByRef Sigma As Double = 1, Optional ByRef Mean As Double = 0)
        Dim u1 As Double, u2 As Double
        GetGausse(u1, u2)
        ' Standard normal values are scaled, then shifted: 1.2 with Sigma 2 and Mean 5 gives 7.4.
        Norm1 = u1 * Sigma + Mean
        Norm2 = u2 * Sigma + Mean
    End Sub
    ''' <summary>
    ''' Pomocná funkce pro NormalRandom()
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetGausse(ByRef Value1 As Double, ByRef Value2 As Double)

        Dim x1 As Double = 0
        Dim x2 As Double = 0
        Dim w As Double = 0

        ' Starting above 1 forces at least one draw. Points from the square (-1,1)² are rejected
        ' until they fall inside the unit circle (polar method), about 1.27 tries on average.
        w = 2.0
        Do Until (w < 1.0)
            x1 = 2.0 * Rnd.NextDouble - 1.0
            x2 = 2.0 * Rnd.NextDouble - 1.0
            w = x1 * x1 + x2 * x2
        Loop
        ' This factor turns the accepted point into two independent standard normal values, both
        ' of which are returned.
        w = Math.Sqrt((-2.0 * Math.Log(w)) / w)
        Value1 = x1 * w
        Value2 = x2 * w
    End Sub
    ''' <summary>
    ''' Unnormalised Gaussian with peak a at x = mjú. At mjú ± sigma it is a·e^-0.5 ≈ 0.607·a.
    ''' </summary>
    Public Function GaussFunction(ByVal a As Double, ByVal x As Double, ByVal mjú As Double, ByVal sigma As Double) As Double
        Return a * Math.Exp(-(Math.Pow(x - mjú, 2)) / (2 * sigma * sigma))
    End Function
    ''' <summary>
    ''' Statistické generování na sebe fitujících bodů. Vrací náhodně -1 nebo 1
    ''' </summary>
    ''' <returns>Vrací náhodně -1 nebo 1</returns>
    ''' <remarks></remarks>
    Public Function RandomSign() As Integer
        Dim R As Integer
        Do
            ' The upper bound of Next is exclusive, so R lies in -100..100. Rejecting 0 leaves 100
            ' values of each sign, and R / |R| is exactly -1 or 1.
            R = Rnd.Next(-100, 101)
        Loop Until R <> 0
        Return R / Math.Abs(R)
    End Function
    ''' <summary>
    ''' Vrací náhodně jednu z nabízených hodnot, tak aby poměr p(Value1) : p(Value2) byl asi podle zadaného parametru ProbibilityOfValue1. Zde vychází jednoduché pravidlo, že pokud z nabízených hodnot vybírat náhodně, je nejpravděpodobnější výplod to, co se vyskytuje v nejvíce výskytech. Což lze korigoovat tímto parametrem.
    ''' </summary>
    ''' <param name="Value1">Hodnota 1</param>
    ''' <param name="Value2">Hodnota 2</param>
    ''' <param name="ProbabilityOfValue1">[Nepovinný parametr] Jaké procentuální zastoupení má Value1 v náhodném výběru. (Implicitně je 0.5, což odpovídá 50%)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RandomSelector(ByVal Value1 As Object, ByVal Value2 As Object, Optional ByVal ProbabilityOfValue1 As Double = 0.5) As Object
        ' Probabilities outside 0..1 return Nothing. NextDouble stays below 1, so 1 always picks
        ' Value1 and 0 always picks Value2.
        If ProbabilityOfValue1 > 1 Or ProbabilityOfValue1 < 0 Then Return Nothing
        If Rnd.NextDouble < ProbabilityOfValue1 Then
            Return Value1
        Else
            Return Value2
        End If
    End Function
    Public Function RoundToIntegerRandomly(ByVal dbl As Double) As Integer
        Dim I1 As Integer = Math.Floor(dbl)
        Dim I2 As Integer = Math.Ceiling(dbl)
        ' The ceiling is chosen with probability equal to the fractional part, so the expected
        ' result equals dbl. 2.3 gives 3 in 30 % of calls and 2 in 70 %. Whole numbers give p = 0
        ' and come back unchanged.
        Dim p As Double = dbl - I1
        Return RandomSelector(I2, I1, p)
    End Function
    ''' <summary>
    ''' Zaokrouhlí čislo na zadaný počet platných čislic. Př RoundToValNum(54856.4897857456DOUBLE, 3) = 54900
    ''' </summary>
    ''' <param name="number">Číslo ke zaokrouhlení</param>
    ''' <param name="valNum">Požadovaný počet platných číslic</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RoundToValNum(ByVal number As Double, ByVal valNum As Integer) As Double
        Try
            If number <> 0.0 Then
                ' radu is the power of ten of the leading digit. Dividing by 10^(radu-valNum+1)
                ' leaves valNum digits before the point. For 54856.49 with 3 digits, radu is 4 and
                ' the scale 100, so 548.5649 rounds to 549 and the result is 54900. Midpoints
                ' round to even. Zero takes the other branch because Log10(0) is -Infinity.
                Dim radu As Integer = (Math.Floor(Math.Log10(Math.Abs(number))))
                number = (Math.Pow(10, radu - valNum + 1) * Math.Round((number / Math.Pow(10, radu - valNum + 1))))
            Else
                number = 0.0
            End If
            Return number
        Catch ex As Exception
            ' NaN or infinite input makes the Integer conversion of the order throw, so it comes
            ' back unchanged.
            Return number
        End Try
    End Function
    ''' <summary>
    ''' Zaokrouhlí čislo na zadaný počet platných čislic. Př RoundToValNum(54856.4897857456DOUBLE, 3) = 54900
    ''' </summary>
    ''' <param name="number">Číslo ke zaokrouhlení</param>
    ''' <param name="valNum">Požadovaný počet platných číslic</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RoundToValNumTXT(ByVal number As Double, ByVal valNum As Integer) As String
        Try
            Dim radu As Integer
            If number <> 0.0 Then
                radu = (Math.Floor(Math.Log10(Math.Abs(number))))
                number = (Math.Pow(10, radu - valNum + 1) * Math.Round((number / Math.Pow(10, radu - valNum + 1))))
            Else
                number = 0.0
            End If
            ' The decimal count is valNum - 1 - order: 0.012345 with 3 digits gives 4 and
            ' "0.0123". Math.Round rejects a count below 0 or above 15, and then the catch returns
            ' the already rounded number.ToString, e.g. "54900". For zero, radu stays 0, so 3
            ' digits give "0.00".
            Dim s As String = RoundTXT(number, -(radu - valNum + 1))
            Return s
        Catch ex As Exception
            Return number.ToString
        End Try
    End Function
    Public Function RoundTXT(ByVal number As Double, ByVal no As Integer) As String
        ' Turning 1.3 into text with the current culture reveals its decimal separator, e.g. ","
        ' under cs-CZ.
        Dim str As String, dci As String = 1.3
        If dci.LastIndexOf(".") < 0 Then
            dci = ","
        Else
            dci = "."
        End If
        ' The rounded Double becomes text in the current culture and loses trailing zeros, which
        ' are re-added below. no must be 0 to 15 or Math.Round throws.
        str = Math.Round(number, no)
        If no <= 0 Then Return str
        If str.LastIndexOf("E") > 0 Then Return str 'pokud je v č. E, neřeší se reprezentace čísla a vrátí se zaokrouhlené číslo

        While True
            Dim index As Integer = str.LastIndexOf(dci)
            If index >= 0 Or no <= 0 Then Exit While
            str = str & dci
        End While
        Dim i As Integer
        ' Counts the digits still missing after the separator. "2.5" with no = 3 gives 3 - 3 + 1 +
        ' 1 = 2, padding to "2.500".
        Dim CountOfZero As Integer = no - str.Length + str.LastIndexOf(dci) + 1
        For i = 1 To CountOfZero
            str = str & "0"
        Next
        Return str
    End Function
    Public Function RoundTXTDot(ByVal number As Double, ByVal no As Integer) As String
        Dim str As String, dci As String = 1.3
        If dci.LastIndexOf(".") < 0 Then
            dci = ","
        Else
            dci = "."
        End If
        str = Math.Round(number, no)
        If no <= 0 Then Return str
        If str.LastIndexOf("E") > 0 Then Return str 'pokud je v č. E, neřeší se reprezentace čísla a vrátí se zaokrouhlené číslo
        While True
            Dim index As Integer = str.LastIndexOf(dci)
            If index >= 0 Or no <= 0 Then Exit While
            str = str & dci
        End While
        Dim i As Integer
        Dim CountOfZero As Integer = no - str.Length + str.LastIndexOf(dci) + 1
        For i = 1 To CountOfZero
            str = str & "0"
        Next
        Return str
    End Function
    ''' <summary>
    ''' Vrací řád čísla, to jest číslo N takové, že 10^N = číslo
    ''' </summary>
    ''' <param name="number">Číslo k analýze</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Order(ByVal number As Double) As Integer
        If number <> 0.0 Then
            Try
                ' Floor of log10: 999 gives 2 and 0.05 gives -2. Integer.MinValue marks zero and
                ' inputs whose order cannot become an Integer.
                Return Math.Floor(Math.Log10(Math.Abs(number)))
            Catch ex As Exception
                Return Integer.MinValue
            End Try
        Else
            Return Integer.MinValue
        End If
    End Function
    ''' <summary>
    ''' Hledá v seřazeném poli prvek nejbližší zadané číslo, které je větší než zadané číslo. Je-li stejně vzdálených více, je vrácen ten první od začátku pole
    ''' </summary>
    ''' <param name="number">zadané číslo</param>
    ''' <param name="array">Seřazené pole</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NextNum(ByVal number As Double, ByVal array() As Double) As Double
        Dim distance As Double = Double.PositiveInfinity
        Dim vrat As Double
        For i = 0 To array.Length - 1
            If array(i) > number And array(i) - number < distance Then
                vrat = array(i)
                distance = array(i) - number
            End If
        Next
        Return vrat
    End Function
    ''' <summary>
    ''' Vrací název měsíce
    ''' </summary>
    ''' <param name="mesicNumber">Zadané číslo měsíce</param>
    ''' <param name="pád">Pád vracené hodnoty (1-nominativ, 2-genitiv)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MesicName(ByVal mesicNumber As Integer, ByVal pád As Integer, Optional ByVal lang As String = "cs-CZ") As String
        ' Modulo maps 13 to 1 and both 0 and 12 to 12. Negative numbers other than multiples of 12
        ' stay negative and end at the empty string, as does a case other than 1 or 2.
        mesicNumber = Modulo(mesicNumber, 12)
        Select Case lang
            Case "cs-CZ", "cs"
                Select Case mesicNumber
                    Case 1 'leden ledna
                        Select Case pád
                            Case 1 : Return "Leden"
                            Case 2 : Return "ledna"
                        End Select
                    Case 2 'unor unora
                        Select Case pád
                            Case 1 : Return "Únor"
                            Case 2 : Return "února"
                        End Select
                    Case 3 'brezen brezna
                        Select Case pád
                            Case 1 : Return "Březen"
                            Case 2 : Return "března"
                        End Select
                    Case 4 'duben dubna
                        Select Case pád
                            Case 1 : Return "Duben"
                            Case 2 : Return "dubna"
                        End Select
                    Case 5 'kveten kvetna
                        Select Case pád
                            Case 1 : Return "Květen"
                            Case 2 : Return "května"
                        End Select
                    Case 6 'cerven cervna
                        Select Case pád
                            Case 1 : Return "Červen"
                            Case 2 : Return "června"
                        End Select
                    Case 7 'cervenec cervence
                        Select Case pád
                            Case 1 : Return "Červenec"
                            Case 2 : Return "července"
                        End Select
                    Case 8 'srpen srpna
                        Select Case pád
                            Case 1 : Return "Srpen"
                            Case 2 : Return "srpna"
                        End Select
                    Case 9 'zari zari
                        Select Case pád
                            Case 1 : Return "Září"
                            Case 2 : Return "září"
                        End Select
                    Case 10 'rijen rijna
                        Select Case pád
                            Case 1 : Return "Říjen"
                            Case 2 : Return "října"
                        End Select
                    Case 11 'listopad listopadu
                        Select Case pád
                            Case 1 : Return "Listopad"
                            Case 2 : Return "listopadu"
                        End Select
                    Case 12 'prosinec prosince
                        Select Case pád
                            Case 1 : Return "Prosinec"
                            Case 2 : Return "prosince"
                        End Select
                End Select
            Case Else
                ' The month name comes from the culture lang; the thread's cultures stay as they
                ' were. An unknown culture name throws here.
                Dim culture As New CultureInfo(lang)
                Return culture.DateTimeFormat.GetMonthName(mesicNumber)
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Vrací počet dnů v daném měsíci
    ''' </summary>
    ''' <param name="mesic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DnuVMesici(ByVal mesic As Integer) As Integer
        ' No year is taken, so February is always 28. Any number outside 1-12 gives 30.
        Select Case mesic
            Case 1, 3, 5, 7, 8, 10, 12 : Return 31
            Case 2 : Return 28
            Case Else : Return 30
        End Select
    End Function
    ''' <summary>
    ''' Vypočte zbytek po celočíselném dělení number1/number2
    ''' </summary>
    ''' <param name="number1">Dělenec</param>
    ''' <param name="number2">Dělitel</param>
    ''' <returns></returns>
    ''' <remarks>Pokud je zbytek po dělení roven nule, vrací hodnotu dělitele (number2)</remarks>
    Public Function Modulo(ByVal number1 As Double, ByVal number2 As Double) As Double
        Dim mod1 As Double = number1 Mod number2
        ' A zero remainder is mapped to the divisor, giving a 1-based range: Modulo(24, 12) = 12
        ' and Modulo(13, 12) = 1. Mod keeps the dividend's sign.
        If mod1 = 0 Then mod1 = number2
        Return mod1
    End Function
    ''' <summary>
    ''' Vrací maximální hodnotu v Poli hodnot, nepřesahuje číslo max1
    ''' </summary>
    ''' <param name="Pole"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MaxPole(ByVal Pole(,) As Double, Optional ByVal max1 As Double = Double.PositiveInfinity) As Double
        Dim min As Double = Double.NegativeInfinity
        Dim i As Double
        For Each i In Pole
            ' The bound is exclusive. An empty array or one with nothing below max1 gives
            ' -Infinity, and NaN never qualifies.
            If i > min And i < max1 Then min = i
        Next
        Return min
    End Function
    ''' <summary>
    ''' Vrací maximální hodnotu v poli Pole a index vrací v parametru index; nepřesahuje číslo max1
    ''' </summary>
    ''' <param name="Pole"></param>
    ''' <param name="index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MaxPole(ByVal Pole() As Double, ByRef index As Integer, Optional ByVal max1 As Double = Double.PositiveInfinity) As Double
        Dim min As Double = Double.NegativeInfinity
        Dim i As Integer
        For i = 0 To Pole.Length - 1
            ' index is left unchanged when nothing qualifies. Among equal maxima, the first keeps
            ' the index.
            If Pole(i) > min And Pole(i) < max1 Then
                min = Pole(i)
                index = i
            End If
        Next
        Return min
    End Function
    ''' <summary>
    ''' Vrací minimální hodnotu v Poli hodnot, nepřesahuje číslo min1
    ''' </summary>
    ''' <param name="Pole"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MinPole(ByVal Pole(,) As Double, Optional ByVal min1 As Double = Double.NegativeInfinity) As Double
        Dim min As Double = Double.PositiveInfinity
        Dim i As Double
        For Each i In Pole
            ' Mirror of MaxPole: min1 itself is excluded, and +Infinity is returned when nothing
            ' qualifies.
            If i < min And i > min1 Then min = i
        Next
        Return min
    End Function
    ''' <summary>
    ''' Vrací minimální hodnotu v poli Pole a index vrací v parametru index; nepřesahuje číslo min1
    ''' </summary>
    ''' <param name="Pole"></param>
    ''' <param name="index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MinPole(ByVal Pole() As Double, ByRef index As Integer, Optional ByVal min1 As Double = Double.NegativeInfinity) As Double
        Dim min As Double = Double.PositiveInfinity
        Dim i As Integer
        For i = 0 To Pole.Length - 1
            If Pole(i) < min And Pole(i) > min1 Then
                min = Pole(i)
                index = i
            End If
        Next
        Return min
    End Function
    ''' <summary>
    ''' Suma vyberu prvku z nasobnych poli, od jednoho objektu k druhemu
    ''' </summary>
    ''' <param name="Pole"></param>
    ''' <param name="index1"></param>
    ''' <param name="index2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Sum(ByVal Pole() As Double, ByVal index1 As Integer, ByVal index2 As Integer, Optional ByVal higherThan As Double = Double.MinValue, Optional ByVal lowerThan As Double = Double.MaxValue) As Double
        Dim soucty As Double = 0

        Dim i As Integer
        For i = index1 To index2
            ' Both indexes are inclusive and both filters strict. The defaults exclude only
            ' infinities and the two extreme finite values.
            If Pole(i) > higherThan AndAlso Pole(i) < lowerThan Then
                soucty = soucty + Pole(i)
            End If
        Next i
        Return soucty
    End Function
    ''' <summary>
    ''' Returns the sum of squared deviations, with the mean passed back in Average. {1, 2, 3} gives
    ''' mean 2 and sum 2. An empty array makes Average NaN and returns 0.
    ''' </summary>
    Public Function SumaCtvercuOdchylek(ByVal Pole() As Double, ByRef Average As Double) As Double
        Dim soucet As Double = 0#
        Dim i As Integer
        For i = 0 To Pole.Length - 1
            soucet = soucet + Pole(i)
        Next i
        Average = soucet / Pole.Length
        Dim sumaCtvercu As Double = 0
        For i = 0 To Pole.Length - 1
            sumaCtvercu = sumaCtvercu + (Pole(i) - Average) ^ 2
        Next i
        Return sumaCtvercu
    End Function
    Public Function SumaOdchylek(ByVal Pole() As Double, ByRef OdchylkyPole() As Double, ByRef Average As Double, ByVal FixTok As Boolean) As Double
        Dim i As Integer
        ' With FixTok, the Average passed in is used as the reference instead of the mean.
        If FixTok Then
        Else
            Dim soucet As Double = 0#
            For i = 0 To Pole.Length - 1
                soucet = soucet + Pole(i)
            Next i
            Average = soucet / Pole.Length
        End If
        Dim sumaOchylek As Double = 0
        For i = 0 To Pole.Length - 1
            ' OdchylkyPole must already hold at least Pole.Length elements. It receives signed
            ' deviations, while the return value sums their absolute values.
            OdchylkyPole(i) = Pole(i) - Average
            sumaOchylek = sumaOchylek + Abs(OdchylkyPole(i))

        Next i
        Return sumaOchylek
    End Function
    Public Function time() As Long
        ' Seconds since local midnight, 0 to 86399.
        Return (3600 * Hour(Now) + 60 * Minute(Now) + Second(Now))
    End Function
    ''' <summary>
    ''' Magnus-type fit with t in degrees Celsius and the result in the units of p0. Below zero the
    ''' second coefficient pair is used. At 20: 17.269·20/257.3 = 1.342, and e^1.342 · 610.5 ≈ 2337.
    ''' </summary>
    Public Function P_sat(ByVal t As Double) As Double
        Dim p0 = 610.5
        If t < 0.0 Then
            P_sat = p0 * Exp(21.875 * t / (265.5 + t))
        Else
            P_sat = p0 * Exp(17.269 * t / (237.3 + t))
        End If
    End Function
    ''' <summary>
    ''' Inverse of P_sat: from L = a·t/(b+t) follows t = L·b/(a−L). The branch is chosen by p &lt;
    ''' p0 because P_sat(0) = p0. 2337 gives back about 20. p must be positive for Log.
    ''' </summary>
    Public Function T_sat(ByVal p As Double) As Double
        Dim p0 = 610.5
        If p < p0 Then
            T_sat = Log(p / p0) * 265.5 / (21.875 - Log(p / p0))
        Else
            T_sat = Log(p / p0) * 237.3 / (17.269 - Log(p / p0))
        End If
    End Function
    ''' <summary>
    ''' Fixed pair of parts set only by the constructor. _PsiRad is written only by PsiRad.
    ''' </summary>
    Public Structure Complex
        Private _Im As Double
        Private _Re As Double
        Dim _PsiRad As Double
        Sub New(ByVal Re As Double, ByVal Im As Double)
            _Re = Re
            _Im = Im
        End Sub
        Public ReadOnly Property Im() As Double
            Get
                Return _Im
            End Get
        End Property
        Public ReadOnly Property Re() As Double
            Get
                Return _Re
            End Get
        End Property
        Public ReadOnly Property Modul() As Double
            Get
                Return Math.Sqrt(_Re * _Re + _Im * _Im)
            End Get
        End Property
        Public ReadOnly Property PsiRad() As Double
            Get
                ' The angle comes out in (-2π, 0]: below the real axis it is the usual argument,
                ' above it the usual argument minus 2π. Examples: i gives -3π/2, -1 gives -π, 1+i
                ' gives -7π/4. A zero or NaN modulus fails the test and returns 0.
                If Modul > 0 Then
                    If _Im > 0 And _Re > 0 Then
                        _PsiRad = -2 * Math.PI + Math.Asin(_Im / Modul)
                    ElseIf _Im > 0 And _Re <= 0 Then
                        _PsiRad = -1 * Math.PI - Math.Asin(_Im / Modul)
                    ElseIf _Im <= 0 And _Re <= 0 Then
                        _PsiRad = -1 * Math.PI - Math.Asin(_Im / Modul)
                    ElseIf _Im <= 0 And _Re > 0 Then
                        _PsiRad = Math.Asin(_Im / Modul)
                    Else
                        Beep()
                    End If
                Else
                    Return 0
                End If
                Return _PsiRad
            End Get
        End Property
        Shared Operator *(ByVal a As Complex, ByVal b As Complex) As Complex
            Dim x1 As Double = a.Re * b.Re - a.Im * b.Im
            Dim y1 As Double = a.Re * b.Im + a.Im * b.Re
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Operator /(ByVal a As Complex, ByVal b As Double) As Complex
            Dim x1 As Double = a.Re / b
            Dim y1 As Double = a.Im / b
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Operator /(ByVal a As Double, ByVal b As Complex) As Complex
            ' a/(x+iy) = a(x−iy)/(x²+y²). A zero divisor yields infinities or NaN.
            Dim x1 As Double = a * b.Re / (b.Re * b.Re + b.Im * b.Im)
            Dim y1 As Double = -a * b.Im / (b.Re * b.Re + b.Im * b.Im)
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Operator /(ByVal a As Complex, ByVal b As Complex) As Complex
            Dim csum As Complex
            ' Division goes through the reciprocal: a/b = a·(1/b).
            csum = 1 / b
            Return a * csum
        End Operator
        Shared Operator *(ByVal a As Complex, ByVal b As Double) As Complex
            Dim x1 As Double = a.Re * b
            Dim y1 As Double = a.Im * b
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Operator *(ByVal a As Double, ByVal b As Complex) As Complex
            Dim x1 As Double = a * b.Re
            Dim y1 As Double = a * b.Im
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Narrowing Operator CType(ByVal b As Double) As Complex
            Dim a As New Complex(b, 0)
            Return a
        End Operator
        Shared Operator +(ByVal a As Complex, ByVal b As Complex) As Complex
            Dim x1 As Double = a.Re + b.Re
            Dim y1 As Double = a.Im + b.Im
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        Shared Operator -(ByVal a As Complex, ByVal b As Complex) As Complex
            Dim x1 As Double = a.Re - b.Re
            Dim y1 As Double = a.Im - b.Im
            Dim csum As New Complex(x1, y1)
            Return csum
        End Operator
        ''' <summary>
        ''' Five decimals in the current culture. A negative imaginary part prints as " - " and its
        ''' magnitude, so (1, -2.5) gives "1 - 2.5 i". Math.Sign throws for a NaN imaginary part.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim s As String = Math.Round(_Re, 5)
            If Math.Sign(_Im) >= 0 Then
                s = s & " + " & Math.Round(_Im, 5) & " i"
            Else
                s = s & " - " & Math.Round(_Im, 5) * -1 & " i"
            End If
            Return s
        End Function
    End Structure
    ''' <summary>
    ''' sdiak and bdiak are parallel: the character at position k of sdiak becomes the one at
    ''' position k of bdiak, so bdiak must be at least as long. A repeated character in sdiak uses
    ''' its first position. Nothing in txt returns Nothing with the flag False.
    ''' </summary>
    Public Function Holic(ByVal txt As String, ByVal sdiak As String, ByVal bdiak As String, ByRef obsahujeDiakritiku As Boolean) As String
        obsahujeDiakritiku = False
        If txt Is Nothing Then Return txt
        Dim a As Integer
        Dim str As String = ""
        For a = 0 To txt.Length - 1
            If sdiak.IndexOf(txt(a)) <> -1 Then
                str += bdiak(sdiak.IndexOf(txt(a)))
                obsahujeDiakritiku = True
            Else
                str += txt(a)
            End If
        Next
        txt = str
        Return txt
    End Function
    Public Function Holic(ByVal txt As String, ByVal sdiak As String, ByVal bdiak As String) As String
        If txt Is Nothing Then Return txt
        Dim a As Integer
        Dim str As String = ""
        For a = 0 To txt.Length - 1
            If sdiak.IndexOf(txt(a)) <> -1 Then
                str += bdiak(sdiak.IndexOf(txt(a)))
            Else
                str += txt(a)
            End If
        Next
        txt = str
        Return txt
    End Function
    ''' <summary>
    ''' Převádí Text, tak že čárka čísla se nahradí tečkou
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CarkaToDot(ByVal Text As String) As String
        ' Both '.' and ',' become the current culture's decimal separator, so thousands separators
        ' are converted too.
        Text = Text.Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        Text = Text.Replace(",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        Return Text
    End Function
    ''' <summary>
    ''' Převádí Text, tak že čárka čísla se nahradí tečkou
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CarkaToDot(ByVal Text() As String) As String()
        ' The caller's array is changed in place and the same array is returned.
        For i = 0 To Text.Length - 1
            Text(i) = Text(i).Replace(",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            Text(i) = Text(i).Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        Next
        Return Text
    End Function
    ''' <summary>
    ''' Extracts numbers (tokens) from a string of presumably mixed content.
    ''' </summary>
    ''' <param name="expr">An input string.</param>
    ''' <returns></returns>
    Function ExtractNumbers(ByVal expr As String) As String
        ' Every character other than a digit, comma or dot splits the text, and the pieces are
        ' joined with no separator, so "a1,5b2" gives "1,52".
        Return String _
            .Join(Nothing, System.Text.RegularExpressions.Regex.Split(expr, "[^,.\d]"))
    End Function
    ''' <summary>
    ''' Ořízne hodnotu TsivrsityVrstvy, tak aby byla v blízkém okolí mimo interval <limit1, limit2>
    ''' </summary>
    ''' <param name="TsiVrstvy"></param>
    ''' <param name="limit1"></param>
    ''' <param name="limit2"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function OmezitHodnotuNaInterval(ByRef TsiVrstvy As Double, ByVal limit1 As Double, ByVal limit2 As Double) As Boolean
        ' Limits may come in either order. A value strictly between them returns False untouched,
        ' and so does any value when both limits are equal.
        If Math.Sign(limit1 - TsiVrstvy) = Math.Sign(TsiVrstvy - limit2) Then Return False
        ' Otherwise the value moves to the nearer limit and True is returned. With 0 and 10, -3
        ' becomes 0 and 15 becomes 10. A value already equal to a limit also returns True,
        ' unchanged.
        If Math.Sign(limit1 - limit2) = Math.Sign(TsiVrstvy - limit2) Then
            TsiVrstvy = limit1
            Return True
        End If
        If Math.Sign(limit1 - limit2) = Math.Sign(limit1 - TsiVrstvy) Then
            TsiVrstvy = limit2
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Calculates roots of quadratic equation.
    ''' </summary>
    ''' <param name="a">coefficient of x^2</param>
    ''' <param name="b">coefficient of x</param>
    ''' <param name="c">constant coefficient</param>
    Public Function solveQuadraticEq(a As Double, b As Double, c As Double) As Double()
        Dim d As Double, d2 As Double, em As Double, x1 As Double, x2 As Double
        Dim roots(1) As Double
        ' A negative discriminant down to -0.1 is taken as rounding noise and clamped to zero,
        ' giving a double root. For example a=1, b=2, c=1.02 gives d2 = -0.08 and roots -1, -1.
        ' Anything lower throws.
        em = -0.1
        If (a = 0) Then
            ReDim roots(0)
            roots(0) = -(c / b)
        End If
        d2 = (b * b) - (4.0 * a * c)
        If d2 < em Then
            Throw New Exception("solveQuadratic error: d2 < 0")
        End If
        If d2 < 0 Then
            d2 = 0.0
        End If
        d = Math.Sqrt(d2)
        x1 = (-b + d) / (2.0 * a)
        x2 = (-b - d) / (2.0 * a)
        ' When |a| < 1e-10 the result has three entries. Indices 0 and 1 still come from dividing
        ' by the tiny or zero a, and index 2 holds the linear root -c/b. Callers tell the cases
        ' apart by Length.
        If Math.Abs(a) < 1.0E-10 Then
            ReDim roots(2)
            roots(2) = -(c / b)
        Else
            ReDim roots(1)
        End If
        roots(0) = x1
        roots(1) = x2
        Return roots
    End Function
    Public Function RandomARGBColor(Optional ByVal alpha As Integer = 255, Optional ByVal minR As Integer = 0, Optional ByVal minG As Integer = 0, Optional ByVal minB As Integer = 0, Optional ByVal maxR As Integer = 255, Optional ByVal maxG As Integer = 255, Optional ByVal maxB As Integer = 255) As System.Windows.Media.Color
        ' Next excludes its upper bound, so the default 255 never occurs, and a min above its max
        ' throws. Values are narrowed to Byte, so numbers outside 0-255 throw.
        Return Windows.Media.Color.FromArgb(alpha, Rnd.Next(minR, maxR), Rnd.Next(minG, maxG), Rnd.Next(minB, maxB))
    End Function
    Public Function RandomARGBMediaColor(Optional ByVal alpha As Integer = 255, Optional ByVal minR As Integer = 0, Optional ByVal minG As Integer = 0, Optional ByVal minB As Integer = 0, Optional ByVal maxR As Integer = 255, Optional ByVal maxG As Integer = 255, Optional ByVal maxB As Integer = 255) As System.Windows.Media.Color
        Return Windows.Media.Color.FromArgb(alpha, Rnd.Next(minR, maxR), Rnd.Next(minG, maxG), Rnd.Next(minB, maxB))
    End Function
    ''' <summary>
    ''' Hledá index hodnoty (value) v seřazeném poli SortedArray (vrací index SortedArray(index)=value) a mezi intevalem indexů <index1, index2>. Pokud v rámci intervalu <index1, index2> hodnota nebyla nalezena, vrací hodnotu false.
    ''' </summary>
    ''' <param name="value">Hledaná hodnota</param>
    ''' <param name="SortedArray">Prohledávané pole, musí být vzestupně seřazené</param>
    ''' <param name="index">index hodnoty pokud je nalezena</param>
    ''' <param name="index1">Minimum rozsahu hledaného prostoru.</param>
    ''' <param name="index2">Maximální index rozsahu hledaného prostoru.</param>
    ''' <returns>hodnoty true, pokud je hodnota v poli nalezena, jinak vrací false</returns>
    ''' <remarks></remarks>
    Function findValueIndexInSortedArray(ByVal value As Double, ByVal SortedArray() As Double, ByRef index As Integer, ByVal index1 As Integer, ByVal index2 As Integer) As Boolean
        Do
            ' Assigning the Double midpoint to an Integer rounds half to even, so 0 and 3 give 2
            ' and 0 and 1 give 0. While the gap is above one, the midpoint always lands strictly
            ' inside, so the loop keeps shrinking.
            index = (index1 + index2) / 2
            If SortedArray(index) < value Then
                index1 = index
            Else
                index2 = index
            End If
        Loop Until Not (index2 > index1 + 1)
        ' index1 only ever moves onto elements below value and index2 onto elements at or above
        ' it. Both ends are still checked because the starting index1 may itself hold value.
        If value = SortedArray(index1) Then
            index = index1
        ElseIf value = SortedArray(index2) Then
            index = index2
        Else
            ' 0 is also a valid index, so callers must go by the Boolean result.
            index = 0
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Hledá index hodnoty (value) v seřazeném poli SortedArray (vrací index SortedArray(index)=value) a mezi intevalem indexů <index1, index2>. Pokud v rámci intervalu <index1, index2> hodnota nebyla nalezena, vrací hodnotu false.
    ''' </summary>
    ''' <param name="value">Hledaná hodnota</param>
    ''' <param name="SortedArray">Prohledávané pole, musí být vzestupně seřazené</param>
    ''' <param name="index">index hodnoty pokud je nalezena</param>
    ''' <param name="index1">Minimum rozsahu hledaného prostoru.</param>
    ''' <param name="index2">Maximální index rozsahu hledaného prostoru.</param>
    ''' <returns>hodnoty true, pokud je hodnota v poli nalezena, jinak vrací false</returns>
    ''' <remarks></remarks>
    Function findValueIndexInSortedArray(ByVal value As Double, ByVal SortedArray() As Single, ByRef index As Integer, ByVal index1 As Integer, ByVal index2 As Integer) As Boolean
        Do
            index = (index1 + index2) / 2
            ' value stays Double and each Single element is widened before the comparison. A match
            ' therefore needs value to be exactly a Single: CDbl(0.1F) matches, 0.1 does not.
            If SortedArray(index) < value Then
                index1 = index
            Else
                index2 = index
            End If
        Loop Until Not (index2 > index1 + 1)
        If value = SortedArray(index1) Then
            index = index1
        ElseIf value = SortedArray(index2) Then
            index = index2
        Else
            index = 0
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Funkce seřadí pole a smaže duplikáty v poli
    ''' </summary>
    ''' <param name="_Array"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SortArray(ByRef _Array() As Double, ByVal deleteduplikates As Boolean) As Boolean
        ' Zero or one element needs no work, and the pair loop below needs at least two items.
        If _Array.Length <= 1 Then Return True
        Array.Sort(_Array)
        If Not deleteduplikates Then Return True
        Dim kolekceZdroj As New Microsoft.VisualBasic.Collection
        For Each element As Double In _Array
            kolekceZdroj.Add(element, Nothing, Nothing, Nothing)
        Next
        'SearchAlgorithm
        Dim I As Integer = 1
        Dim J As Integer = I + 1
        'EndSearchAlgorithm
        While True
            If kolekceZdroj.Item(I) = kolekceZdroj.Item(J) Then
                kolekceZdroj.Remove(J)
            Else
                'SearchAlgorithm
                J = J + 1
                'EndSearchAlgorithm
            End If
            If J > kolekceZdroj.Count Then
                I = I + 1
                J = I + 1

                If I >= kolekceZdroj.Count Then Exit While
                'EndSearchAlgorithm
            End If
        End While
        ' The caller's variable receives this new, shorter array through ByRef.
        ReDim _Array(kolekceZdroj.Count - 1)
        I = 0
        For Each ObjItem As Object In kolekceZdroj
            _Array(I) = ObjItem
            I += 1
        Next
        Return True
    End Function
    Public Function SortArray(ByRef _Array() As Single, ByVal deleteduplikates As Boolean) As Boolean

        If _Array.Length <= 1 Then Return True
        Array.Sort(_Array)
        If Not deleteduplikates Then Return True
        Dim kolekceZdroj As New Microsoft.VisualBasic.Collection
        For Each element As Single In _Array
            kolekceZdroj.Add(element, Nothing, Nothing, Nothing)
        Next
        'SearchAlgorithm
        Dim I As Integer = 1
        Dim J As Integer = I + 1
        'EndSearchAlgorithm
        While True
            If kolekceZdroj.Item(I) = kolekceZdroj.Item(J) Then
                kolekceZdroj.Remove(J)
            Else
                'SearchAlgorithm
                J = J + 1
                'EndSearchAlgorithm
            End If
            If J > kolekceZdroj.Count Then
                I = I + 1
                J = I + 1
                If I >= kolekceZdroj.Count Then Exit While
                'EndSearchAlgorithm
            End If
        End While
        ReDim _Array(kolekceZdroj.Count - 1)
        I = 0
        For Each ObjItem As Object In kolekceZdroj
            _Array(I) = ObjItem
            I += 1
        Next
        Return True
    End Function
    ''' <summary>
    ''' Funkce pro zjištění zda-li se hodnota rovná NaN nebo Infinity nebo -Infinity. 
    ''' </summary>
    ''' <param name="number"></param>
    ''' <returns>Vrací True je-li </returns>
    ''' <remarks></remarks>
    Function IsNANorInf(ByVal number As Object) As Boolean
        ' CDbl accepts numeric strings in the current culture and throws for other text. Nothing
        ' becomes 0 and gives False.
        Dim dvalue As Double = CDbl(number)
        IsNANorInf = Double.IsInfinity(dvalue) Or Double.IsNaN(dvalue) Or Double.IsNegativeInfinity(dvalue) Or Double.IsPositiveInfinity(dvalue)
    End Function
    ''' <summary>
    ''' Pomocnzý projekt pro řešení rovnice A.X = b
    ''' </summary>
    ''' <param name="A">Známá matice</param>
    ''' <param name="b">Známý vektor</param>
    ''' <returns>Vrací vektor absciz X</returns>
    ''' <remarks></remarks>
    Public Function SolveLinearEquations(ByVal A As Meta.Numerics.Matrices.SquareMatrix, ByVal b As Meta.Numerics.Matrices.ColumnVector)

        ' A must be square and b as long as its dimension. No return type is declared, so the
        ' ColumnVector is returned as Object.
        Dim LU As Meta.Numerics.Matrices.SquareLUDecomposition = A.LUDecomposition()

        Dim x As Meta.Numerics.Matrices.ColumnVector = LU.Solve(b)

        Return x
    End Function
    Function AreEqual(ByVal val1 As Single, ByVal val2 As Single, Optional maxdifference As Single = 0.00001) As Boolean
        ' The tolerance is absolute and the test strict. Near 1e6, Single values are 0.0625 apart,
        ' so only exact equality passes. NaN is never equal.
        Return Math.Abs(val1 - val2) < maxdifference
    End Function

End Module
