' Holds the calculator's shared global state (database connection and recordsets, unit-table
' arrays, keypad labels, category and device constants) and a few string and number helpers. It
' also decides at startup which form to run based on a serial and a launch count kept in the
' registry. Main creates the connection objects, then hands off to Initialize_App.Intialize_Reg,
' which reads both registry values and cleans them with Return_String. It then either runs the
' main form (registered or still in evaluation) or the license form (expired), blocking inside
' Application.Run until that form closes.
Imports InTheHand.AdoceNet

Module Module2
#Region "DataBase Connection"
    Public con As Connection
    Public con1 As InTheHand.Data.Adoce.AdoceConnection
    Public rec1 As Recordset
    Public rec2 As Recordset
    Public rec3 As Recordset
    Public rec4 As Recordset
    Public rec5 As Recordset
    Public rec6 As Recordset
    ''' <summary>
    ''' Starts as True so the first check after launch treats the skin as changed.
    ''' </summary>
    Public bool_SkinChanged As Boolean = True 'By default we will consider that Skin has been changed
#End Region

#Region "Application Declarations"
    Public txtlbl1, txtlbl2, txtlbl3, txtlbl4 As String
    Public msgbox_yn_elect As Int32
    Public flgtemp_elect As Byte
    Public msgbox_yn_auto As Int32
    Public flgtemp_auto As Byte

    Public Ans_prefer_status, DecPoint_status, iputpnl_yn_status, us_met_status As Int32
    Public Ans_prefer, DecPoint, iputpanel_y_n As Integer
    Public cbProp_newid, option_propid As String
    Public formid_elect As Integer

    ''' <summary>
    ''' Assigned to App_State by Intialize_Reg to record the outcome of the startup check.
    ''' </summary>
    Public Enum Reg_State
        Evaluation = 0
        Expired = 1
        Registered = 2
    End Enum

    Public Enum Skin
        Green = 0
        Gray = 1
    End Enum

    Public Const POCKET_PC_NORMAL = 1
    Public Const POCKET_PC_SQUARE = 2
    Public Const POCKET_PC_VGA_NORMAL = 3
    Public Const POCKET_PC_VGA_SQUARE = 4

    Public Const NONE = 0
    Public Const _MATH = 1
    Public Const TRIG = 2
    Public Const TRIG_HYP = 3
    Public Const FINANCE = 4
    Public Const STATISTICS = 5
    Public Const TIP = 6
    Public Const UNIT_CONV = 7
    Public Const CURR_CONV = 8
    Public Const _SOLVER = 9

    Public stack_stats() As Double
    ''' <summary>
    ''' Declared with upper bound 6, so it holds seven values, indexes 0 to 6.
    ''' </summary>
    Public StackFinance(6) As Double
    Public _Error As Boolean
    Public bool_Ptrt As Boolean
    Public bool_EqSolve As Boolean
    Public Val_N, Last_N, Angle_Type, Dec_Type, DecP, App_State, Device_Type, result, Category As Int32
    Public Curr_Skin As Integer
    Public Curr_index As Integer
    'Application String Declarations
    Public group_index, save_name As String
    Public txt_input_id, txt_otput_id As Int32
    Public txt_plus As String
    Public msgbox_y_n As Int32
    Public flgtemp As Byte
    Public GIDSAVEREGISTRY As String
    Public GNAMESAVE_REGISTRY As String
    Public labelgp As String
    Public strunitmode As Int32
    Public errvalue As String
    Public strOwner As String ' Signifies the name of the registered User
    Public WHICHFRM As Boolean
    Public frmval, GlVal As Int32

    Public value As String
    Public myval As String
    Public valtxt As String
    Public idval As Int32
    Public hlp As New ProcessInfo
#Region "Improved Units Table"
    Private Const adUpdate = &H1008000
    Public Z As Integer
    Public K As Integer
    Public LL As Integer
    Public MM As Integer
    ''' <summary>
    ''' Each of these arrays is declared with upper bound 16, giving 17 slots, indexes 0 to 16.
    ''' </summary>
    Public arrUnitID(16) As String
    Public arrUnitIDmetnus(16) As String
    Public arrUnitIDorig(16) As String
    Public arrUnitNamemetnus(16) As String
    Public arrUnitNameorig(16) As String
    Public f3_metnus(16) As String
    Public f3_orig(16) As String
    Public strserial, strreturnVal As String
    Public id_metric, id_us, staticname As String

    Public bytSelectItem As Byte
    Public II, x, Intformnumber, lngColNo As Long
    Public strUnitsCSVmetnus As String
    Public strUnitsCSVorig As String
    Public inttemp, outtemp As Integer
    Public dbTemp As Long
    Public bytInputs, bytOutputs, bytCntrIndex As Byte
    Public arrTxtInput(7) As String
    Public arrSymbol(15) As String
    Public arrtxtValues(16) As Object
    Public arrUnitName(16) As String
    Public arrTxtOutput(7) As String
    Public arrFormula(7) As String
    Public bytLblLen, bytCheck As Byte
    Public arrFieldValues() As String
    Public strformName, strlabel, strdbPath, strUnitsCSV, strhelp, strFormula, EncrypFormula As String
    Public main1 As New frmMain
    Public Lic As New frmLicense
    'Phase 2
    Public Const PI = 3.14159
    Public byteCnvID As Byte
    Public count1 As String
    Public arr_String() As String = New String() {"7", "8", "9", "/", "CLEAR", "4", "5", "6", "*", "M+", "1", "2", "3", "-", "MR", "0", ".", "CHS", "+", "="}

    Public ID As String
    Public ProdID As String
    Public ProdName As String
    Public ProdCode As String

#End Region

#End Region

    ''' <summary>
    ''' The connection and recordset objects must exist before Intialize_Reg runs, because the forms
    ''' it starts use these shared fields.
    ''' </summary>
    Public Sub Main()
        con = New Connection
        con1 = New InTheHand.Data.Adoce.AdoceConnection
        rec1 = New Recordset
        rec2 = New Recordset
        rec3 = New Recordset
        rec4 = New Recordset
        rec5 = New Recordset
        rec6 = New Recordset
        Dim objIntialize_App As New Initialize_App
        objIntialize_App.Intialize_Reg()
    End Sub

    ''' <summary>
    ''' Returns MUN! for 0 to 25, e.g. 4 gives 1*4*3*2*1 = 24 and 0 skips the loop and gives 1;
    ''' negative or larger inputs show a message and return the input unchanged.
    ''' </summary>
    Public Function fact(ByVal MUN As Long)
        On Error Resume Next
        Dim Res As Object

        If MUN < 0 Then
            MsgBox("Illegal  Negative Factorial", MsgBoxStyle.Critical, "EngCalc - CYVELOR Technologies")
            fact = MUN
        Else
            If MUN > 25 Then
                MsgBox("Value too large", MsgBoxStyle.Critical, "EngCalc - CYVELOR Technologies")
                fact = MUN
            Else
                Res = 1  'Calculates the Factorial for the input number entered me by you.
                While MUN > 0
                    Res = Res * MUN
                    MUN = MUN - 1
                End While
                fact = Res
            End If
        End If
    End Function

    ''' <summary>
    ''' Maps certain unit IDs onto others, e.g. "1024" gives "1021"; any ID not listed comes back
    ''' unchanged.
    ''' </summary>
    Function SID(ByVal strUID As String) As String
        If strUID = "1015" Or strUID = "1111" Then
            Return "1110"
        ElseIf strUID = "1109" Or strUID = "1012" Then
            Return "1020"
        ElseIf strUID = "1023" Or strUID = "1024" Or strUID = "1056" Or strUID = "1064" Or strUID = "1141" Then
            Return "1021"
        ElseIf strUID = "1127" Then
            Return "1114"
        ElseIf strUID = "1143" Then
            Return "1117"
        ElseIf strUID = "1142" Then
            Return "1037"
        Else
            Return strUID
        End If
    End Function

    ''' <summary>
    ''' Maps a single digit character to a fixed string; input other than "0" to "9" matches no
    ''' branch.
    ''' </summary>
    Function keyser(ByVal a As String) As String
        If a = "0" Then
            Return ("T")
        ElseIf a = "1" Then
            Return ("S")
        ElseIf a = "2" Then
            Return ("i045")
        ElseIf a = "3" Then
            Return ("Yt1")
        ElseIf a = "4" Then
            Return ("Ls1")
        ElseIf a = "5" Then
            Return ("7d")
        ElseIf a = "6" Then
            Return ("L90p1")
        ElseIf a = "7" Then
            Return ("3")
        ElseIf a = "8" Then
            Return ("x8rd")
        ElseIf a = "9" Then
            Return ("R")
        End If
    End Function

    Function AppPath() As String
        AppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function

    ''' <summary>
    ''' Keeps only ASCII digits 0-9, A-Z and a-z and drops every other character, e.g. "ab-1 2"
    ''' becomes "ab12". In VB, And binds tighter than Or, so each range test is evaluated as a pair.
    ''' </summary>
    Function Return_String(ByVal str As String) As String
        Dim arr(25) As Char
        Dim i As Integer
        If str = "" Then
            Return str
        End If
        arr = str.ToCharArray
        str = ""

        For i = 0 To arr.GetLength(0) - 1
            If Asc(arr(i)) >= 48 And Asc(arr(i)) <= 57 Or Asc(arr(i)) >= 65 And Asc(arr(i)) <= 90 Or Asc(arr(i)) >= 97 And Asc(arr(i)) <= 122 Then
                str = str & arr(i).ToString
            End If
        Next
        Return str
    End Function

    '//Two Methods to return serial number
    Function Return_String1(ByVal str As String) As String
        Dim arr() As Char
        Dim i As Integer
        If str = "" Then
            Return str
        End If
        arr = str.ToCharArray
        str = ""

        For i = 0 To arr.GetLength(0) - 1
            If arr(i) = Chr(0) Then
                Exit For
            Else
                str = str & arr(i).ToString
            End If
        Next
        Return str
    End Function

End Module

'This class handles the initialization of the EngCalc application
Public Class Initialize_App

    Public Sub New()
    End Sub

    Public Shared Sub Connect()
        Try
            ' Both connections open the same WinCK file in the executable's folder; any exception
            ' is swallowed, so callers must check Connected.
            con.Open(AppPath() & "\WinCK")
            con1.Open(AppPath() & "\WinCK")
        Catch ex As Exception
        End Try
    End Sub

    Public Shared ReadOnly Property Connected() As Boolean
        Get
            ' A closed connection gives False; any other state is returned as its numeric value
            ' converted to Boolean, so a nonzero state reads as True.
            If con.State = ConnectionState.Closed Then
                Return False
            End If
            Return con.State
        End Get
    End Property

    Public Shared Property Get_Set_Serial() As String
        Get
            ' Both registry properties read into the shared strreturnVal field and return what it
            ' holds afterwards, so the most recent read overwrites it.
            registry.GetStringValue("CYVELORTech", "CGEPSerial20", strreturnVal)
            Return strreturnVal
        End Get
        Set(ByVal Value As String)
            registry.SetValueString("CYVELORTech", "CGEPSerial20", Value)
        End Set
    End Property

    Public Shared Property Get_Set_Count() As String
        Get
            registry.GetStringValue("CYVELORTech", "CGEPCnt20", strreturnVal)
            Return strreturnVal
        End Get
        Set(ByVal Value As String)
            registry.SetValueString("CYVELORTech", "CGEPCnt20", Value)
        End Set
    End Property

    Public Sub Intialize_Reg()
        result = registry.CreateKey("CYVELORTech")
        strserial = Get_Set_Serial
        strserial = Module2.Return_String(strserial)
        Dim count As String
        count = Get_Set_Count
        count = Module2.Return_String(count)
        ' Return_String has already stripped non-alphanumeric characters, so the comparison is
        ' against the cleaned count value.
        If count = "C0DElNSTALED" Then
            ' The two characters starting four from the end of the serial hold the embedded
            ' counter; a value of 99 marks a registered copy.
            If CInt(Mid(strserial, Len(strserial) - 3, 2)) = 99 Then
                App_State = Reg_State.Registered
                main1 = New frmMain
                Application.Run(main1)
            End If
        Else
            ' A missing or short serial is rebuilt as 19 digits: "12000", then month, day, month,
            ' second and hour each plus 10 (always two digits), then counter "00", then minute
            ' plus 10. The count is set to "0".
            If Len(strserial) < 15 Then
                Dim a(7) As String
                a(0) = "12000"
                a(1) = CStr(10 + Month(Date.Today))
                a(2) = CStr(10 + DateAndTime.Day(Date.Today))
                a(3) = CStr(10 + Month(Date.Today))
                a(4) = CStr(10 + Second(Date.Now))
                a(5) = CStr(10 + Hour(Date.Now))
                a(6) = "00"
                a(7) = CStr(10 + Minute(Date.Now))
                strserial = a(0) & a(1) & a(2) & a(3) & a(4) & a(5) & a(6) & a(7)
                count = "0"

                strdbPath = Module2.AppPath()
                result = registry.CreateValueString("CYVELORTech", "CGEPSerial20", strserial)
                result = registry.CreateValueString("CYVELORTech", "CGEPCnt20", count)
            End If
            ' The counter in the serial is advanced only when it agrees with the stored count. For
            ' example, "00" with count "0" becomes "01" (the zero pad keeps it two digits) and
            ' count 1. The trailing two minute digits are kept.
            If CInt(Mid(strserial, Len(strserial) - 3, 2)) = CInt(count) Then
                If Len(CStr((CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1))) = 1 Then
                    strserial = Mid(strserial, 1, Len(strserial) - 4) & "0" & (CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1) & Mid(strserial, Len(strserial) - 1, 2)
                Else
                    strserial = Mid(strserial, 1, Len(strserial) - 4) & (CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1) & Mid(strserial, Len(strserial) - 1, 2)
                End If
                Get_Set_Serial = strserial
                Get_Set_Count = CInt(count) + 1
            End If
            ' Both the stored count and the embedded counter must be below 16. From a fresh serial
            ' this allows launches that bring the count to 1 through 15; the launch that would
            ' make it 16 falls through to Expired.
            If CInt(Get_Set_Count) < 16 And CInt(Mid(strserial, Len(strserial) - 3, 2)) < 16 Then
                App_State = Reg_State.Evaluation
                main1 = New frmMain()
                Application.Run(main1)
                Exit Sub
            End If
            App_State = Reg_State.Expired
            MsgBox("Evaluation version has expired. To continue using 'EngCalc' you will need to purchase the product.", MsgBoxStyle.Information, "EngCalc - CYVELOR Technologies")
            Lic = New frmLicense
            ' Runs the license form in place of the main form, so this call blocks until that form
            ' is closed.
            Application.Run(Lic)
        End If

    End Sub

End Class
