''' <summary>
''' Converts values between units. DoConvert and DoConvert_mus_orig each scan an embedded
''' comma-separated resource twice, once for the source unit and once for the target. Each pass
''' takes the factor expression from column 2 of the first matching row, localizes its decimal point
''' and evaluates it with Parse1_Exp. The result is InData * ToFactor / FromFactor. Temperatures
''' need offsets as well as ratios, so doconvert_temp uses explicit formulas instead of the table.
''' </summary>
Module ModStaticForms
    Dim MyParser1 As New clsExpressionParser
    Function DoConvert(ByVal InData As Double, ByVal FromIndex As String, ByVal ToIndex As String, ByVal f3 As String) As Double

        ' Any exception, such as a missing resource or a row with too few fields, is swallowed,
        ' and the function returns its default of 0.
        Try
            Dim ToFactor As Double
            Dim FromFactor As Double
            Dim datFromFileT As System.IO.StreamReader
            Dim datFromFileTo As System.IO.StreamReader
            Dim unity As String = "dbwinck"
            Dim GT As String
            Dim fnn As String
            Dim myAssembly As System.Reflection.Assembly
            Dim line As String
            ' SID maps f3 to the group key compared against column 3 of each row.
            GT = SID(f3)
            fnn = "EngCalc.tbUnits.txt"
            Dim line2 As String
            myAssembly = System.Reflection.Assembly.GetExecutingAssembly()
            ' A manifest resource name must include the root namespace; if the name does not
            ' match, GetManifestResourceStream returns Nothing and the reader constructor throws
            ' into the Catch.
            datFromFileT = New System.IO.StreamReader(myAssembly.GetManifestResourceStream(fnn))
            line = datFromFileT.ReadLine
            Dim lns() As String
            Dim GraIndex As String
            ' ReadLine returns Nothing at end of stream, which VB treats as equal to "", so the
            ' loop also stops at the first blank line; rows after a blank line are never searched.
            While Not line = ""
                lns = line.Split(",")
                ' Column 1 holds the unit index, column 2 the factor expression and column 3 the
                ' group key.
                If lns(1) = FromIndex And lns(3) = GT Then
                    GraIndex = lns(2)
                    ' Swapping "." for the current decimal separator lets Parse1_Exp read the
                    ' factor under cultures that use a comma.
                    GraIndex = Replace(GraIndex, ".", decimalSeparator)
                    FromFactor = CType(Parse1_Exp(GraIndex, 1), Double)
                    ' The first matching row wins; later duplicates are ignored.
                    Exit While
                End If
                line = datFromFileT.ReadLine
            End While
            datFromFileT.Close()
            '===============================================================
            Dim GraIndex2 As String
            ' A fresh stream is opened because the first one was consumed and closed.
            datFromFileTo = New System.IO.StreamReader(myAssembly.GetManifestResourceStream(fnn))
            line2 = datFromFileTo.ReadLine
            While Not line2 = ""
                lns = line2.Split(",")
                If lns(1) = ToIndex And lns(3) = GT Then
                    GraIndex2 = lns(2)
                    GraIndex2 = Replace(GraIndex2, ".", decimalSeparator)
                    ToFactor = CType(Parse1_Exp(GraIndex2, 1), Double)
                    Exit While
                End If
                line2 = datFromFileTo.ReadLine
            End While
            ' If a pass finds no match, its factor stays 0. With factors 1 and 1000, 2.5 gives 2.5
            ' * 1000 / 1 = 2500.
            datFromFileTo.Close()

            '========================================================================
            DoConvert = InData * ToFactor / FromFactor
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Follows the same two-pass lookup as DoConvert, but matches rows on column 0 against unfrom
    ''' and unto instead of a group key.
    ''' </summary>
    Public Function DoConvert_mus_orig(ByVal InData As Double, ByVal FromIndex As String, ByVal ToIndex As String, _
                                    ByVal unfrom As String, ByVal unto As String) As Double

        Try
            Dim ToFactor As Double
            Dim FromFactor As Double
            Dim datFromFileT As System.IO.StreamReader
            Dim datFromFileTo As System.IO.StreamReader
            Dim unity As String = "dbwinck"
            Dim fnn As String
            Dim myAssembly As System.Reflection.Assembly
            Dim line As String
            fnn = "EngCalc.tbUnits.txt"
            Dim line2 As String
            myAssembly = System.Reflection.Assembly.GetExecutingAssembly()
            datFromFileT = New System.IO.StreamReader(myAssembly.GetManifestResourceStream(fnn))
            line = datFromFileT.ReadLine
            Dim lns() As String
            Dim GraIndex As String
            While Not line = ""
                lns = line.Split(",")

                ' Both the index and the unit name in column 0 must match for the row to supply
                ' the factor.
                If lns(1) = FromIndex And lns(0) = unfrom Then
                    GraIndex = lns(2)
                    GraIndex = Replace(GraIndex, ".", decimalSeparator)
                    FromFactor = CType(Parse1_Exp(GraIndex, 1), Double)
                    Exit While
                End If
                line = datFromFileT.ReadLine
            End While
            datFromFileT.Close()
            '===============================================================
            Dim GraIndex2 As String
            ' The second pass rescans from the start, so the from and to rows may appear in either
            ' order.
            datFromFileTo = New System.IO.StreamReader(myAssembly.GetManifestResourceStream(fnn))
            line2 = datFromFileTo.ReadLine
            While Not line2 = ""
                lns = line2.Split(",")
                If lns(1) = ToIndex And lns(0) = unto Then
                    GraIndex2 = lns(2)
                    GraIndex2 = Replace(GraIndex2, ".", decimalSeparator)
                    ToFactor = CType(Parse1_Exp(GraIndex2, 1), Double)
                    Exit While
                End If
                line2 = datFromFileTo.ReadLine
            End While
            datFromFileTo.Close()

            '========================================================================
            DoConvert_mus_orig = InData * ToFactor / FromFactor
        Catch
        End Try
    End Function


    ''' <summary>
    ''' Unit strings must match exactly, degree sign included; any unrecognized pair leaves the
    ''' result at its default of 0.
    ''' </summary>
    Function doconvert_temp(ByVal Inputdata As Single, ByVal From_unit As String, ByVal To_unit As String) As Double
        Dim fromtemp As String
        Dim totemp As String
        fromtemp = From_unit
        totemp = To_unit
        If fromtemp = "°F" Then
            If totemp = "°F" Then
                doconvert_temp = Inputdata
            ElseIf totemp = "°C" Then
                ' Trim turns the Single into text and CDbl parses it back under the current
                ' culture. For example, 212 °F gives (212 - 32) / 1.8 = 100.
                doconvert_temp = (CDbl(Trim(Inputdata)) - 32) / 1.8
            ElseIf totemp = "°R" Then
                doconvert_temp = CDbl(Trim(Inputdata)) + 459.67
            ElseIf totemp = "°K" Then
                doconvert_temp = (CDbl(Trim(Inputdata)) + 459.67) / 1.8
            Else

            End If
        ElseIf fromtemp = "°C" Then
            If totemp = "°C" Then
                doconvert_temp = Inputdata
            ElseIf totemp = "°F" Then
                doconvert_temp = (CDbl(Trim(Inputdata)) * 1.8) + 32
            ElseIf totemp = "°R" Then
                ' 0 °C gives 0 * 1.8 + 491.67 = 491.67 °R.
                doconvert_temp = (CDbl(Trim(Inputdata)) * 1.8) + 491.67
            ElseIf totemp = "°K" Then
                doconvert_temp = CDbl(Trim(Inputdata)) + 273.15
            Else

            End If
        ElseIf fromtemp = "°R" Then
            If totemp = "°R" Then
                doconvert_temp = CDbl(Trim(Inputdata))
            ElseIf totemp = "°F" Then
                doconvert_temp = CDbl(Trim(Inputdata)) - 459.67
            ElseIf totemp = "°C" Then
                doconvert_temp = (CDbl(Trim(Inputdata)) - 491.67) / 1.8
            ElseIf totemp = "°K" Then
                ' Rankine and Kelvin share a zero point, so only the 1.8 ratio applies: 491.67 /
                ' 1.8 = 273.15.
                doconvert_temp = (CDbl(Trim(Inputdata))) / 1.8
            Else

            End If
        ElseIf fromtemp = "°K" Then
            If totemp = "°K" Then
                doconvert_temp = CDbl(Trim(Inputdata))
            ElseIf totemp = "°F" Then
                ' 273.15 K gives 273.15 * 1.8 - 459.67 = 32 °F.
                doconvert_temp = (CDbl(Trim(Inputdata)) * 1.8) - 459.67
            ElseIf totemp = "°C" Then
                doconvert_temp = CDbl(Trim(Inputdata)) - 273.15
            ElseIf totemp = "°R" Then
                doconvert_temp = (CDbl(Trim(Inputdata))) * 1.8
            Else

            End If
        Else

        End If
    End Function
End Module
