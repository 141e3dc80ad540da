''' <summary>
''' Provides statistics over the first Val_N entries of the shared stack_stats array, plus
''' factorial-based counting, standard normal distribution and inverse functions, a tip splitter and
''' the shared database connection setup. The statistics read stack_stats and Val_N but never change
''' them, so they must be filled before any call. Most functions wrap their work in Try and, on an
''' exception, set the shared _Error flag and return 0, so a 0 result is only meaningful together
''' with _Error. Calculate_Tip must run before Amount_PerPerson is read, and Connect before
''' Connected.
''' </summary>
Public Class FuncClass
    ''' <summary>
    ''' Per-person share written by Calculate_Tip and exposed through Amount_PerPerson.
    ''' </summary>
    Private Amt_PPerson As Double

    ''' <summary>
    ''' Population standard deviation, dividing by Val_N; for values 2 and 4 the mean is 3, the
    ''' squared deviations sum to 2 and the result is sqrt(2 / 2) = 1.
    ''' </summary>
    Public Function SD() As Double
        Dim Counter As Integer, Sum As Double
        Try
            ' Mean() is re-evaluated for every element, so each iteration re-sums the whole array.
            For Counter = 0 To Val_N - 1
                Sum += (stack_stats(Counter) - Mean()) ^ 2
            Next
            SD = Math.Sqrt(Sum / Val_N)
        Catch
            _Error = True
            SD = 0
        End Try
    End Function

    ''' <summary>
    ''' Sample standard deviation, dividing by Val_N - 1; for values 2 and 4 it gives sqrt(2 / 1),
    ''' about 1.414.
    ''' </summary>
    Public Function SSD() As Double
        Dim Sum As Double
        Try
            For Count As Integer = 0 To Val_N - 1
                Sum += (stack_stats(Count) - Mean()) ^ 2
            Next
            SSD = Math.Sqrt(Sum / (Val_N - 1))
        Catch
            _Error = True
            SSD = 0
        End Try
    End Function

    ''' <summary>
    ''' Sum is a Double, so with Val_N = 0 the division yields NaN instead of raising and the Catch
    ''' branch is not reached.
    ''' </summary>
    Public Function Mean() As Double
        Try
            Mean = SumX() / Val_N
        Catch
            _Error = True
            Mean = 0
        End Try
    End Function

    Public Function SumX() As Double
        Dim Sum As Double
        Try
            For Count As Integer = 0 To Val_N - 1
                Sum += stack_stats(Count)
            Next
            SumX = Sum
        Catch
            _Error = True
            SumX = 0
        End Try
    End Function

    Public Function SumX2() As Double
        Dim Sum As Double
        Try
            For Count As Integer = 0 To Val_N - 1
                Sum += stack_stats(Count) ^ 2
            Next
            SumX2 = Sum
        Catch
            _Error = True
            SumX2 = 0
        End Try
    End Function

    ''' <summary>
    ''' Mean absolute deviation; for 1, 2 and 6 the mean is 3, absolute deviations are 2, 1 and 3,
    ''' giving 6 / 3 = 2.
    ''' </summary>
    Public Function AVD() As Double
        Dim Sum As Double
        Try
            For Count As Integer = 0 To Val_N - 1
                Sum += Math.Abs(stack_stats(Count) - Mean())
            Next
            AVD = Sum / Val_N
        Catch
            _Error = True
            AVD = 0
        End Try
    End Function

    ''' <summary>
    ''' Sum of squared deviations, the numerator that SD and SSD divide before taking the root.
    ''' </summary>
    Public Function DSQ() As Double
        Dim Sum As Double
        Try
            For Count As Integer = 0 To Val_N - 1
                Sum += (stack_stats(Count) - Mean()) ^ 2
            Next
            DSQ = Sum
        Catch
            _Error = True
            DSQ = 0
        End Try
    End Function

    ''' <summary>
    ''' Geometric mean as the Val_N-th root of the product; for 2 and 8 the product 16 gives 16 ^ (1
    ''' / 2) = 4.
    ''' </summary>
    Public Function GM() As Double
        Try
            Dim Sum As Double = 1
            For Count As Integer = 0 To Val_N - 1
                Sum *= stack_stats(Count)
            Next
            GM = Sum ^ (1 / Val_N)
        Catch
            _Error = True
            GM = 0
        End Try
    End Function

    ''' <summary>
    ''' Seeds the running minimum with element 0, so an empty stack_stats raises and returns 0 with
    ''' _Error set.
    ''' </summary>
    Public Function MIN_VAl() As Double
        Dim Holder As Double
        Try
            Holder = stack_stats(0)
            For Count As Integer = 0 To Val_N - 1
                If stack_stats(Count) < Holder Then Holder = stack_stats(Count)
            Next
            MIN_VAl = Holder
        Catch
            _Error = True
            MIN_VAl = 0
        End Try
    End Function

    Public Function MAX_VAL() As Double
        Dim Holder As Double
        Try
            Holder = stack_stats(0)
            For Count As Integer = 0 To Val_N - 1
                If stack_stats(Count) > Holder Then Holder = stack_stats(Count)
            Next
            MAX_VAL = Holder
        Catch
            _Error = True
            MAX_VAL = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the count as a Double so callers can mix it with the other Double results.
    ''' </summary>
    Public Function N_VAlUE() As Double
        N_VAlUE = Val_N
    End Function

    ''' <summary>
    ''' Rejects n below 1, negative r and r greater than n by setting _Error and returning 0.
    ''' </summary>
    Public Function Combination(ByVal n As Double, ByVal r As Double) As Double
        Try
            If n < 1 Or r < 0 Or n < r Then
                _Error = True
                Combination = 0 : Exit Function
            ElseIf n = r Then
                Combination = 1 : Exit Function
            End If
            ' For n = 5 and r = 2 this is 120 / (2 * 6) = 10; any _Error raised by fact is left
            ' set for the caller.
            Combination = fact(n) / (fact(r) * fact(n - r))
        Catch
            _Error = True
            Combination = 0
        End Try
    End Function

    ''' <summary>
    ''' For n = 5 and r = 2 this returns 120 / 6 = 20, and when n equals r it returns n! directly.
    ''' </summary>
    Public Function Permutation(ByVal n As Double, ByVal r As Double) As Double
        Try
            If n < 1 Or r < 0 Or n < r Then
                _Error = True
                Permutation = 0 : Exit Function
            ElseIf n = r Then
                Permutation = fact(n) : Exit Function
            End If
            Permutation = fact(n) / fact(n - r)
        Catch
            _Error = True
            Permutation = 0
        End Try
    End Function

    ''' <summary>
    ''' Recursive factorial on the absolute value; a fractional input sets _Error and returns 0, and
    ''' a negative whole number returns the negated factorial, so -3 gives -6.
    ''' </summary>
    Public Function fact(ByVal val As Double) As Double
        Dim bsign As Boolean
        Try
            If val < 0 Then bsign = True
            If Math.Abs(val) - Math.Floor(Math.Abs(val)) > 0 Then
                _Error = True
                fact = 0 : Exit Function
            End If
            If val = 0 Or val = 1 Then
                fact = 1 : Exit Function
            End If
            ' Each level recurses on one less until the 0 or 1 base case, so recursion depth grows
            ' with the input.
            Dim calc As Double = Math.Abs(val) * fact(Math.Abs(val) - 1)
            If bsign Then
                fact = calc * (-1)
            Else : fact = calc
            End If
        Catch
            _Error = True
            fact = 0
        End Try
    End Function

    ''' <summary>
    ''' Takes the middle positions of the values in order. Val_N = 4 averages sorted indices 1 and
    ''' 2; Val_N = 5 takes sorted index 2.
    ''' </summary>
    Public Function Median() As Double
        Try
            ' Sorts a clone, leaving the original order in stack_stats untouched, and sorts only
            ' the first Val_N slots so unused trailing entries stay out of the ordering.
            Dim sorted() As Double = CType(stack_stats.Clone(), Double()) : Array.Sort(sorted, 0, Val_N)
            If Val_N Mod 2 = 0 Then
                Median = (sorted(Math.Floor(Val_N / 2)) + sorted(Math.Floor(Val_N / 2) - 1)) / 2 : Exit Function
            End If
            Median = sorted(Math.Floor(Val_N / 2))
        Catch
            _Error = True
            Median = 0
        End Try
    End Function

    ''' <summary>
    ''' Mode by pairwise comparison: for each index it counts the other entries equal to it.
    ''' </summary>
    Public Function Max_occuring() As Double
        Dim Counter, counter2 As Integer, temp As Double
        Dim Count As Integer, acc As Integer
        Try
            temp = stack_stats(0)
            For Counter = 0 To Val_N - 1
                For counter2 = 0 To Val_N - 1
                    If Counter <> counter2 Then
                        If stack_stats(Counter) = stack_stats(counter2) Then Count = Count + 1
                    End If
                Next
                ' The strict comparison keeps the first value to reach the highest count; for 3,
                ' 5, 5, 3, 3 the first 3 scores 2 and wins, and if every value is distinct the
                ' result stays stack_stats(0).
                If Count > acc Then acc = Count : temp = stack_stats(Counter)
                Count = 0
            Next
            Max_occuring = temp
        Catch
            _Error = True
            Max_occuring = 0
        End Try
    End Function

    ''' <summary>
    ''' Integrates the standard normal density from -99 up to val, using a mean of 0 (Sign) and
    ''' spread of 1 (uu), so the multiply and shift steps leave the limits unchanged.
    ''' </summary>
    Public Function CalculateNornalDist(ByVal val As Double) As Double
        Try
            Dim ll As Double
            ll = -99
            Dim ul As Double
            ul = val
            Dim uu As Double, Sign As Double
            uu = 1
            Sign = 0
            ll = ll * 1
            ul = ul * 1
            Sign = Sign * 1
            uu = uu * 1
            ll = (ll - Sign) / uu
            ul = (ul - Sign) / uu
            ' doLeft(-99) falls below -6.5 and returns 0, so the result equals doLeft(val); val =
            ' 0 gives 0.5.
            Return doLeft(ul) - doLeft(ll)
        Catch ex As Exception
            _Error = True
            CalculateNornalDist = 0
        End Try
    End Function

    ''' <summary>
    ''' Standard normal cumulative probability from the alternating series with the 1/sqrt(2*pi)
    ''' factor, clamped to 0 below -6.5 and 1 above 6.5. The local named fact is the running sum and
    ''' hides the fact method here.
    ''' </summary>
    Public Function doLeft(ByVal z1 As Double) As Double
        Try
            If z1 < -6.5 Then
                doLeft = 0.0 : Exit Function
            End If
            If z1 > 6.5 Then
                doLeft = 1.0 : Exit Function
            End If

            Dim factorial As Double
            Dim fact As Double
            Dim iter As Double
            Dim term As Double
            factorial = 1.0
            fact = 0.0
            iter = 0.0
            term = 1
            Dim tolerance As Double
            tolerance = Math.Exp(-23.0)

            ' Each term is (-1)^n z^(2n+1) / ((2n+1) 2^n n!), with factorial holding n! before it
            ' is advanced; the loop ends once a term drops to about 1e-10, and z = 0 stops after
            ' the first zero term.
            While Math.Abs(term) > tolerance
                term = 0.3989422804 * Math.Pow(-1, iter) * Math.Pow(z1, iter) / (2.0 * iter + 1) / (Math.Pow(2.0, iter)) * (Math.Pow(z1, iter + 1)) / factorial
                fact += term
                iter = iter + 1
                factorial *= iter
            End While

            ' Adds the probability below zero, since the series gives only the area between 0 and
            ' z1.
            fact += 0.5

            If fact < (0.0000000001) Then
                fact = 0
            End If

            doLeft = fact
        Catch ex As Exception
            _Error = True
            doLeft = 0
        End Try
    End Function

    ''' <summary>
    ''' Inverse standard normal by rational approximations in three regions of p; p = 0.5 gives q =
    ''' 0 and returns 0.
    ''' </summary>
    Public Function SNormInv(ByVal p As Double) As Double
        Try
            Dim q As Double

            ' Both tails use q = sqrt(-2 ln p), the upper one on 1 - p with the sign flipped, so
            ' the two tails are mirror images.
            If (p > 0 AndAlso p < 0.02425) Then

                q = Math.Sqrt(-2 * Math.Log(p))
                Return (((((-0.007784894002430293 * q - 0.3223964580411365) * q - _
                            2.400758277161838) * q - 2.549732539343734) * q + _
                            4.374664141464968) * q + 2.938163982698783) / _
                            ((((0.007784695709041462 * q + 0.3224671290700398) * q + _
                            2.445134137142996) * q + 3.754408661907416) * q + 1)
            End If

            If (p >= 0.02425 AndAlso p <= 0.97575) Then

                q = p - 0.5
                Dim r As Double = q * q
                Return (((((-39.69683028665376 * r + 220.9460984245205) * r - _
                            275.9285104469687) * r + 138.357751867269) * r - _
                            30.66479806614716) * r + 2.506628277459239) * q / _
                            (((((-54.47609879822406 * r + 161.5858368580409) * r - _
                            155.6989798598866) * r + 66.80131188771972) * r - _
                            13.28068155288572) * r + 1)
            End If

            If (p > 0.97575 AndAlso p < 1) Then

                q = Math.Sqrt(-2 * Math.Log(1 - p))
                Return - _
                            (((((-0.007784894002430293 * q - 0.3223964580411365) * q - _
                             2.400758277161838) * q - 2.549732539343734) * q + _
                             4.374664141464968) * q + 2.938163982698783) / _
                         ((((0.007784695709041462 * q + 0.3224671290700398) * q + _
                          2.445134137142996) * q + 3.754408661907416) * q + 1)
            End If

            ' p of 0 or less, 1 or more, or NaN reaches this throw, which the Catch turns into
            ' _Error and 0.
            Throw New ArgumentOutOfRangeException()
        Catch ex As Exception
            _Error = True
            SNormInv = 0
        End Try
    End Function

    ''' <summary>
    ''' Strings are parsed with CDbl outside any Try, so unparsable input raises to the caller;
    ''' Amount 100, Percent 15 and People 2 return a tip of 15 and store 50 + 7.5 = 57.5 per person.
    ''' </summary>
    Public Function Calculate_Tip(ByVal People As String, ByVal Percent As String, ByVal Amount As String) As Double
        ' Cleared first so that, if parsing raises, Amount_PerPerson reads 0 rather than the
        ' previous result.
        Amt_PPerson = 0
        Dim Tip As Double = CDbl(Amount) * CDbl(Percent) / 100
        Amt_PPerson = CDbl(Amount) / CDbl(People) + Tip / CDbl(People)
        Return Tip
    End Function

    Public ReadOnly Property Amount_PerPerson() As Double
        Get
            Return Amt_PPerson
        End Get
    End Property

    ''' <summary>
    ''' Picks the database file by OS major version, opening WinCK1 on 4 or later and WinCK
    ''' otherwise, opens both con and con1 on it and deletes the other file. Any exception is
    ''' swallowed, and a failed open also skips the delete since both share one Try.
    ''' </summary>
    Public Shared Sub Connect()
        If Environment.OSVersion.Version.Major >= 4 Then
            Try
                con.Open(AppPath() & "\WinCK1")
                CType(con1, InTheHand.AdoceNet.Connection).Open(AppPath() & "\WinCK1")
                Dim Temp As String, File As IO.FileInfo
                Temp = AppPath() & "\WinCK"
                File = New IO.FileInfo(Temp)
                If File.Exists Then File.Delete()
            Catch ex As Exception
            End Try
            ' Leaves before the second block so only one file is opened and only one deleted.
            Exit Sub
        End If
        Try
            con.Open(AppPath() & "\WinCK")
            CType(con1, InTheHand.AdoceNet.Connection).Open(AppPath() & "\WinCK")
            Dim Temp As String, File As IO.FileInfo
            Temp = AppPath() & "\WinCK1"
            File = New IO.FileInfo(Temp)
            If File.Exists Then File.Delete()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reflects con alone; every state other than Closed counts as connected, and con1 is not
    ''' checked.
    ''' </summary>
    Public Shared ReadOnly Property Connected() As Boolean
        Get
            If con.State = ConnectionState.Closed Then Connected = False Else Connected = True
        End Get
    End Property
End Class
