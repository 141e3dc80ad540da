' Computes one result on an electrical calculation form: four list choices and one list position
' build an Area, two numeric text entries feed sqrt(8·a·b/Area), and the answer goes to
' arrFieldValues(2), is formatted into txtValOP0 and is shown on the second tab. Checks run in a
' fixed order, and any missing or non-numeric input stops the routine with a message before
' anything is computed. strnum, cnv1 and cnv2 decide where the two inputs are read from, and
' closing the form clears strnum. Two small classes each hold one or two string fields.
Option Strict Off
Option Explicit On

Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form
	'***** Routines for Button click5
	' Set up variables.
	Private cnv1 As String
	Private cnv2 As String
	Private a As String
	Private d As String

	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

	' ALL points contained in this subroutine must be emulated in
	' any shared class (Like Below)
	Sub frm4CTRolEstim_Calc() 
		Dim u,v,w,x,y As Double
		'Test to see that a value has been entered for the relevant parameter
		'
		' If a value has been found in the edit box then assign it to the string array
		'
		
		If cboval0.Text = vbNullString Then
			MsgBox("First,select the item ")
			Exit Sub
		Else
			' Each visible list is mirrored by index into a hidden companion, and the number used
			' is the companion's item at that position, so both lists must keep the same order and
			' length, and the item must convert to Double.
			ComboBox1.SelectedIndex = cboval0.SelectedIndex
			u = ComboBox1.Items(ComboBox1.SelectedIndex)
		End If
		If cboval1.Text = vbNullString Then
			MsgBox("First,select the item ")
			Exit Sub
		Else
			ComboBox2.SelectedIndex = cboval1.SelectedIndex
			v = ComboBox2.Items(ComboBox2.SelectedIndex)
		End If
		If cboval2.Text = vbNullString Then
			MsgBox("First,select the item ")
			Exit Sub
		Else
			ComboBox3.SelectedIndex = cboval2.SelectedIndex
			w = ComboBox3.Items(ComboBox3.SelectedIndex)
		End If
		If cboval4.Text = vbNullString Then
			MsgBox("First,select the item ")
			Exit Sub
		Else
			ComboBox4.SelectedIndex = cboval4.SelectedIndex
			x = ComboBox4.Items(ComboBox4.SelectedIndex)
		End If
		If cboval3.Text = vbNullString Then
			MsgBox("First,select the item ")
			Exit Sub
		Else
			' The fifth factor is the selected position itself, so the first entry counts as 1 and
			' the second as 2.
			y = cboval3.SelectedIndex + 1
		End If

        Dim Area, ADash As Double
		
		ADash  = w * x
		
		' This equals k·v·y·12·u·(1 + w·x) with k = 7.854e-7; for u=1, v=1, y=2, w=0.5 and x=2 it
		' gives 1.88496e-5 × 2 = 3.76992e-5.
		Area  = (((7.854 * 10 ^ -7) * v * y * 12) * u) + (ADash  * ((7.854 * 10 ^ -7) * v * y * 12 * u))
		If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Then
			' show error message
			MsgBox("Please enter a value first",16,"EngCalc- CYVELOR Tech")
			Exit Sub
		Else
				If Not(IsNumeric(txtValues0.Text)) Or Not (IsNumeric(txtValues1.Text)) Then
					' show error message
                    MsgBox("Invalid input", 16, "EngCalc- CYVELOR Tech")
					Exit Sub
				Else
                    ' Clearing all three four-slot arrays stops values from an earlier calculation
                    ' carrying into this one.
                    arrtxtValues(0) = ""
                    arrtxtValues(1) = ""
                    arrtxtValues(2) = ""
                    arrtxtValues(3) = ""
                    uval_converted(0) = ""
                    uval_converted(1) = ""
                    uval_converted(2) = ""
                    uval_converted(3) = ""
                    output_converted(0) = ""
                    output_converted(1) = ""
                    output_converted(2) = ""
                    output_converted(3) = ""

                    ' When strnum is empty the text boxes are used directly; otherwise a non-empty
                    ' cnv1 or cnv2 replaces the matching box.
                    If Len(strnum) = 0 Then
                        arrtxtValues(0) = txtValues0.Text
                        arrtxtValues(1) = txtValues1.Text
                    Else
                        If Len(cnv1) <> 0 Then
                            arrtxtValues(0) = cnv1
                        Else
                            arrtxtValues(0) = txtValues0.Text
                        End If
                        If Len(cnv2) <> 0 Then
                            arrtxtValues(1) = cnv2
                        Else
                            arrtxtValues(1) = txtValues1.Text
                        End If
                    End If

					
                    ' A zero u or v makes Area 0, and the Double division then gives infinity or
                    ' NaN instead of raising an error.
                    Dim ConExtFlux As Double = System.Math.Sqrt(8 * fun_uval_converted(0) * fun_uval_converted(1) / Area)

                    arrFieldValues(2) = ConExtFlux

                    txtValOP0.Text = Ans_Format_function(fun_output_converted(2))

                    If flgtemp_elect = 0 Then
                        ' Style 4 is Yes/No; Yes (6) keeps the hint, while No (7) sets
                        ' flgtemp_elect to 1 so later runs skip it.
                        msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", 4, "EngCalc- CYVELOR Tech")
                        If msgbox_yn_elect = 6 Then
                            flgtemp_elect = 0
                        ElseIf msgbox_yn_elect = 7 Then
                            flgtemp_elect = 1
                        End If

                    End If
					TabControl1.SelectedIndex = 1   ' View tab page2
				End If
		End If
	End Sub
	
	Private Sub CommonFormELECT_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' With strnum reset, the next calculation reads the text boxes directly.
        strnum = vbNullString
	End Sub
End Class

Public Class classMaterial2
	Private m_Field1 As String
	Private m_Field2 As String
	''' <summary>
	''' The parameters are untyped, so each argument is converted to String when it is assigned.
	''' </summary>
	Sub New(ByVal Field1, ByVal Field2)
		m_Field1 = Field1
		m_Field2 = Field2
	End Sub 
	Overloads Property Field1() As String
		Get
			Field1 = m_Field1
		End Get
		Set(ByVal Value As String)
			m_Field1 = Value
		End Set
	End Property
	Overloads Property Field2() As String
		Get
			Field2 = m_Field2
		End Get
		Set(ByVal Value As String)
			m_Field2 = Value
		End Set
	End Property
End Class

Public Class classMaterial1
	Private m_make As String
	Sub New(ByVal Metals)
		m_make = Metals
	End Sub 
	Overloads Property Metals() As String
		Get
			Metals = m_make
		End Get
		Set(ByVal Value As String)
			m_make = Value
		End Set
	End Property
End Class
