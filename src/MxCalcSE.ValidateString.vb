' Turns the function buttons and the text typed into txtVal into a calculated value. Finance_Click
' and Statistics_Click write a function stub such as "PMT(" or "MEAN(X)" into txtVal, record the
' chosen name in the shared str_funcName and show its argument hint through Show_Tip.
' Validate_String later reads txtVal together with str_funcName: it counts the comma-separated
' arguments against Return_numInput, checks them with Check_Array, and dispatches to the Visual
' Basic financial functions or to func. Text that does not fit that shape goes to MyParser
' instead, and any failure sets _Error and yields 0.
Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

    Sub Show_Tip(ByVal str As String)
        txt_tip = ""

        ' Picks the argument hint for a function name, in the same argument order that
        ' Validate_String passes on; a name not listed here leaves txt_tip empty.
        Select Case str
            Case "NPER"
                txt_tip = "nper(rate,pmt,pv,fv,beg/end )"

            Case "RATE"
                txt_tip = "rate(nper,pmt,pv,fv,beg/end )"

            Case "PV"
                txt_tip = "pv(rate,nper,pmt,fv,beg/end )"

            Case "PMT"
                txt_tip = "pmt(rate,nper,pv,fv,beg/end)"

            Case "FV"
                txt_tip = "fv( rate,nper,pmt,pv,beg/end)"

            Case "PPMT"
                txt_tip = "ppmt(rate,per,nper,pv,fv,beg/end)"

            ' depreciation

            Case "SLN" 'straight line method
                txt_tip = "sln(cost,salvage,life)"

            Case "DDB" 'declining balance method
                txt_tip = "ddb(cost,salvage,life,period)"

            Case "SYD" 'sum of years digit
                txt_tip = "syd(cost,salvage,life,period)"

                ' Statastics
            Case "SSD", "SD", "MEAN", "MEDIAN", "SUMX", "SUMX2", "MD", "AVD", "GM", "DSQ", "MAX", "MIN", "N"
                ' All single-data-set statistics share one hint, for example "MEAN" gives
                ' "MEAN(X)", where X is the placeholder Validate_String looks for rather than a
                ' typed number.
                txt_tip = str & "(X)"

            Case "nCr"
                txt_tip = "nCr(n,r)"

            Case "nPr"
                txt_tip = "nPr(n,r)"

            Case "FACT"
                txt_tip = "X!"

            Case "N(z)"
                txt_tip = "N(z)"

            Case "z"
                txt_tip = "z(x)"

            Case "TIP"
                txt_tip = "tip(no of person,percent,amount)"

        End Select
        Pic_TipTxt.Visible = True
        Me.Refresh()
        Pic_TipTxt.Image = bmp1

    End Sub
    ''' <summary>
    ''' Replaces whatever is in txtVal with the name and an opening bracket, for example "PMT(", so
    ''' the user types only the arguments and the closing bracket; Validate_String relies on the
    ''' str_funcName set here to know which function the text names.
    ''' </summary>
    Private Sub Finance_Click(ByVal btn_txt As String)
        Category = 4
        txtVal.Text = ""
        txtVal.SelectedText = btn_txt & "("
        Show_Tip(btn_txt)
        str_funcName = CStr(btn_txt)
    End Sub
    Private Sub Statistics_Click(ByVal btn_txt As String)
        ' The old text is kept before clearing so the factorial button can append "!" to the
        ' number already typed, turning "5" into "5!".
        Dim str_t As String = txtVal.Text
        txtVal.Text = ""
        Category = 5

        ' Each paired button yields its second function when _Shift is set and its first
        ' otherwise. An unmatched btn_txt leaves str_funcName at its previous value while txtVal
        ' stays cleared.
        Select Case btn_txt


            Case "SD_SSD"
                If _Shift Then
                    str_funcName = ("SSD")
                Else
                    str_funcName = ("SD")
                End If
                txtVal.SelectedText = str_funcName & "(X)"


            Case "MEAN_MEDIAN"
                If _Shift Then
                    str_funcName = ("MEDIAN")
                Else
                    str_funcName = ("MEAN")
                End If
                txtVal.SelectedText = str_funcName & "(X)"

            Case "SUMX_SUMX2"
                If _Shift Then
                    str_funcName = ("SUMX2")
                Else
                    str_funcName = ("SUMX")
                End If
                txtVal.SelectedText = str_funcName & "(X)"


            Case "AVD_MD"
                If _Shift Then
                    str_funcName = ("MD")
                Else
                    str_funcName = ("AVD")
                End If

                txtVal.SelectedText = str_funcName & "(X)"


            Case "DSQ_GM"
                If _Shift Then
                    str_funcName = ("GM")
                Else
                    str_funcName = ("DSQ")
                End If

                txtVal.SelectedText = str_funcName & "(X)"


            Case "MIN_MAX"
                If _Shift Then
                    str_funcName = ("MAX")
                Else
                    str_funcName = ("MIN")
                End If
                txtVal.SelectedText = str_funcName & "(X)"


            Case "FACT_N"
                If _Shift Then
                    str_funcName = ("N")
                    txtVal.SelectedText = str_funcName & "(X)"
                Else
                    str_funcName = ("FACT")
                    txtVal.SelectedText = str_t & "!"
                End If


            Case "NZ_nCr"
                If _Shift Then
                    ' The recorded name is "N(z)" but only "N(" is written, so the dispatch in
                    ' Validate_String goes by str_funcName, not by the text.
                    str_funcName = ("N(z)")
                    txtVal.SelectedText = "N("
                Else
                    str_funcName = ("nCr")
                    txtVal.SelectedText = str_funcName & "("
                End If


            Case "Z_nPr"
                If _Shift Then
                    str_funcName = ("z")
                    txtVal.SelectedText = "z("
                Else
                    str_funcName = ("nPr")
                    txtVal.SelectedText = str_funcName & "("
                End If

        End Select
        Show_Tip(str_funcName)


    End Sub


    'check the validation of string
    Function Validate_String() As Double
        ' The flag is cleared first so one left by an earlier evaluation cannot carry over; each
        ' failure path below sets it again and returns 0.
        _Error = False
        Try

            If (str_funcName = "FACT") Then
                ' InStr finds the first "!", and it must be the last character, so exactly one "!"
                ' ends the text and what precedes it must be numeric. "5!" has length 2 with "!"
                ' at position 2 and prefix "5", giving func.fact(5); "!5" and "5!!" fail.
                If Len(txtVal.Text) > 1 And Len(txtVal.Text) = InStr(txtVal.Text, "!") And InStr(txtVal.Text, "!") And IsNumeric(txtVal.Text.Substring(0, InStr(txtVal.Text, "!") - 1)) Then

                    Validate_String = func.fact(CDbl(txtVal.Text.Substring(0, InStr(txtVal.Text, "!") - 1)))

                Else
                    _Error = True
                    Return 0
                End If
            Else

                ' InStr is 1-based, so used as a 0-based start it lands just after "(", and the
                ' length drops the final character. For "SLN(1000,100,5)", length 15 and "(" at 4
                ' give Substring(4, 10) = "1000,100,5", split into three elements.
                Dim element() As String = Split(txtVal.Text.Substring(InStr(txtVal.Text, "("), Len(txtVal.Text) - InStr(txtVal.Text, "(") - 1), ",")
                Dim temp As Integer = UBound(element) - LBound(element) + 1 'check the number of inputs 

                ' The text counts as a function call only when the argument count matches and the
                ' first ")" is the last character; otherwise the whole text goes to the expression
                ' parser. An unlisted name gives 0 from Return_numInput, which never matches
                ' because Split returns at least one element.
                If (temp = Return_numInput() And InStr(txtVal.Text, ")") = Len(txtVal.Text)) Then

                    ' Check_Array returns False both for a bad argument, with _Error set, and for
                    ' the lone "X" placeholder, which the ElseIf below separates.
                    If Check_Array(element, temp) Then

                        Select Case str_funcName

                            'Finanace function
                            Case "NPER" 'number of payments

                                ' The last argument is the payment timing, passed as the DueDate
                                ' value: 0 for end of period, 1 for beginning.
                                Validate_String = NPer(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CShort(CDbl(element(4))))

                            Case "RATE" 'rate
                                Validate_String = Rate(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CShort(CDbl(element(4))))

                            Case "PV" 'present value

                                Validate_String = PV(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CShort(CDbl(element(4))))


                            Case "PMT" 'payments per period

                                Validate_String = Pmt(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CShort(CDbl(element(4))))

                            Case "FV" 'future value

                                Validate_String = FV(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CShort(CDbl(element(4))))

                            Case "PPMT" 'principle payment

                                Validate_String = PPmt(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), CDbl(element(4)), CShort(CLng(element(5))))

                            Case "SYD" 'sum of years method

                                Validate_String = SYD(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)))

                            Case "SLN"

                                Validate_String = SLN(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)))

                            Case "DDB" 'double declining method

                                ' The fixed factor 2 gives the double-declining rate.
                                Validate_String = DDB(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)), CDbl(element(3)), 2)

                                'Permutation combination

                            Case "nPr"
                                Validate_String = func.Permutation(CDbl(element(0)), CDbl(element(1)))

                            Case "nCr"
                                Validate_String = func.Combination(CDbl(element(0)), CDbl(element(1)))

                                ' Normal Dist
                            Case "N(z)" 'standard normal espetation
                                Validate_String = func.CalculateNornalDist(CDbl(element(0)))

                            Case "z"
                                Validate_String = func.SNormInv(CDbl(element(0)))

                                'Tip
                            Case "TIP"
                                Validate_String = func.Calculate_Tip(CDbl(element(0)), CDbl(element(1)), CDbl(element(2)))

                            Case Else
                                _Error = True
                                Return 0
                        End Select


                    ElseIf (temp = 1 And element(0) = "X") Then 'statistic single value

                        ' Reached for text such as "MEAN(X)". The statistic calls take no
                        ' arguments from the text. When Check_Array failed on a non-numeric
                        ' argument other than a lone "X", neither branch runs and the function
                        ' returns 0 with _Error already set.
                        Select Case str_funcName
                            Case "SD"

                                Validate_String = func.SD()

                            Case "SSD"
                                Validate_String = func.SSD()

                            Case "MEAN"
                                Validate_String = func.Mean()

                            Case "MEDIAN"
                                Validate_String = func.Median()

                            Case "SUMX"
                                Validate_String = func.SumX()
                            Case "SUMX2"
                                Validate_String = func.SumX2()

                            Case "AVD"
                                Validate_String = func.AVD()
                            Case "MD"
                                Validate_String = func.Max_occuring()

                            Case "DSQ"
                                Validate_String = func.DSQ()

                            Case "GM"
                                Validate_String = func.GM()

                            Case "MIN"
                                Validate_String = func.MIN_VAl()

                            Case "MAX"
                                Validate_String = func.MAX_VAL()


                            Case "N"
                                Validate_String = func.N_VAlUE()


                            Case Else
                                _Error = True
                                Return 0

                        End Select

                    End If
                Else
                    'matrix can be calculated
                    Validate_String = MyParser.ParseExpression(txtVal.Text, Angle_Type)
                    IsParsed = True
                    ' When errvalue is 0 after parsing, the parser result is replaced with NaN;
                    ' IsParsed records that this path was taken.
                    If (errvalue = 0) Then Validate_String = Double.NaN Else Validate_String = Validate_String
                    Exit Function

                End If
            End If

        Catch ex As Exception
            ' Any exception, such as a failed CDbl, a negative Substring length from text like
            ' "SLN(" (length 4 minus position 4 minus 1), or a missing element, ends here as an
            ' error with result 0.
            _Error = True
            Return 0
        End Try


    End Function

    Function Check_Array(ByVal arr() As String, ByVal temp As Integer) As Boolean
        ' A lone "X" is rejected without setting _Error so the caller can route it to the
        ' statistics branch. For N(z) and z it goes through the numeric check instead and fails
        ' there, since those need a number.
        If (temp = 1 And arr(0) = "X" And str_funcName <> "N(z)" And str_funcName <> "z") Then
            Return False
        Else
            ' Every element must be numeric; an empty one, as in "SLN(1000,,5)", fails and sets
            ' _Error.
            For i As Integer = 0 To UBound(arr)
                If Not IsNumeric(arr(i)) Then
                    _Error = True
                    Return False
                End If
            Next

        End If
        Return True


    End Function
    ''' <summary>
    ''' Gives the argument count each function's text must contain, matching the hints in Show_Tip;
    ''' statistics and FACT count the single "X" placeholder as one. Unlisted names fall through and
    ''' return 0.
    ''' </summary>
    Function Return_numInput() As Integer

        Select Case str_funcName

            Case "NPER"
                Return 5
            Case "RATE"
                Return 5
            Case "PV"
                Return 5
            Case "PMT"
                Return 5
            Case "FV"
                Return 5
            Case "PPMT"
                Return 6
            Case "SYD"
                Return 4
            Case "SLN"
                Return 3
            Case "DDB"
                Return 4
            Case "nPr", "nCr"
                Return 2
            Case "N(z)", "z"
                Return 1
            Case "TIP"
                Return 3

            Case "SD", "SSD", "MEAN", "MEDIAN", "SUMX", "SUMX2", "AVD", "MD", "DSQ", "GM", "MIN", "MAX", "FACT", "N"
                Return 1

        End Select

    End Function

End Class
