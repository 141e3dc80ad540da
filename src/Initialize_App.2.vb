''' <summary>
''' Chooses at startup which form to run and sets App_State from two registry strings under one key:
''' a serial and a counter, each passed through Return_String before use. If the counter equals the
''' marker string, the main form runs with App_State 2 only when the serial's two-digit field reads
''' 99. Otherwise a missing or short serial is created. The field and the counter step up together
''' while they agree. The main form runs with App_State 0 while both are under 16; else the license
''' form runs with App_State 1.
''' </summary>
Public Class Initialize_App
    ''' <summary>
    ''' Reads and writes the serial value, returning the shared strreturnVal after the registry
    ''' read.
    ''' </summary>
    Public Shared Property Get_Set_Serial() As String
        Get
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

    Sub Intialize_Reg()
        'Check if Program run evaluation version
        result = registry.CreateKey("CYVELORTech")
        strserial = Get_Set_Serial
        strserial = Return_String(strserial)
        Dim tstrserial As String = Get_Set_Count
        tstrserial = Return_String(tstrserial)
        If tstrserial = "C0DElNSTALED" Then
            ' Mid(s, Len-3, 2) is the first two of the last four characters; for a serial ending
            ' "0742" it reads "07".
            If CInt(Mid(strserial, Len(strserial) - 3, 2)) = 99 Then
                'Full Version
                App_State = 2
                main1 = New frmMain
                Application.Run(main1)
            End If
        Else
            If Len(strserial) < 15 Then
                ' Adding 10 keeps each time part two digits (month 1..12 gives 11..22, second
                ' 0..59 gives 10..69), giving 19 characters. The literal "00" sits at positions 16
                ' and 17, exactly the field Mid reads, so a new serial starts at 0 to match the
                ' counter.
                strserial = "12000" & Month(DateTime.Today) + 10 & Day(DateTime.Today) + 10 & Month(DateTime.Today) + 10 & Second(Now) + 10 & Hour(Now) + 10 & "00" & Minute(Now) + 10
                tstrserial = "0"
                strdbPath = AppPath()

                result = registry.CreateValueString("CYVELORTech", "CGEPSerial20", strserial)
                result = registry.CreateValueString("CYVELORTech", "CGEPCnt20", tstrserial)
            End If
            ' The field advances only when it agrees with the counter; if the two disagree,
            ' neither changes on this run.
            If CInt(Mid(strserial, Len(strserial) - 3, 2)) = CInt(tstrserial) Then
                ' Pads to two digits so the serial keeps its length: a field of 05 becomes "06",
                ' not "6".
                If Len(CStr(CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1)) = 1 Then
                    strserial = Mid(strserial, 1, Len(strserial) - 4) & "0" & CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1 & Mid(strserial, Len(strserial) - 1, 2)
                Else
                    strserial = Mid(strserial, 1, Len(strserial) - 4) & CInt(Mid(strserial, Len(strserial) - 3, 2)) + 1 & Mid(strserial, Len(strserial) - 1, 2)
                End If

                Get_Set_Serial = strserial
                ' The Integer is converted to a String by the property setter.
                Get_Set_Count = CInt(tstrserial) + 1
            End If
            ' And evaluates both sides; either value reaching 16 ends the evaluation branch.
            If CInt(Get_Set_Count) < 16 And CInt(Mid(strserial, Len(strserial) - 3, 2)) < 16 Then
                App_State = 0
                main1 = New frmMain
                Application.Run(main1)
            Else
                App_State = 1
                MsgBox("Evaluation version has expired. To continue using 'EngCalc' you will need to purchase the product.", MsgBoxStyle.Information, "EngCalc - CYVELOR Technologies")
                Lic = New frmLicense
                Application.Run(Lic)
            End If
        End If
        'End of Evaluation version Test
    End Sub

End Class
