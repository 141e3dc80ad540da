' Declares the controls, image lists, button arrays and working state of the MxCalcSE form, and
' builds the form in its constructor. Construction runs the base Form setup, then the field
' initializers, then InitializeComponent, then FitScreen on the finished instance. The fields hold
' flags, text and number buffers, and a parser and helper object that live as long as the form.
#Region "IMPORTS"
Imports System
Imports System.IO
Imports System.Collections
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports System.Xml.XPath
Imports Microsoft.WindowsCE.Forms
#End Region

Partial Public Class MxCalcSE
    Inherits Windows.Forms.Form
    ''' <summary>
    ''' Friend WithEvents lets handler methods attach through Handles clauses; assigning a new
    ''' control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents txt_Person As System.Windows.Forms.TextBox
    Friend WithEvents Pnl_Tip As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents PanelInput As System.Windows.Forms.Panel
    Friend WithEvents PnlStatistics As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txt_Percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Pic_Left As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Angle As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Dec As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Right As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel_Unit As System.Windows.Forms.Panel
    ''' <summary>
    ''' A bare Dim at class level is Private, so this field, like the other Dim fields below, can
    ''' only be seen inside MxCalcSE.
    ''' </summary>
    Dim passwd_unit As String

    Private num_Input As Integer
    Friend WithEvents txtVal As TextBox
    Friend WithEvents lbl_Row As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cbConstant As ListBox
    Friend WithEvents lbl_Column As Label
    Friend WithEvents lstInfo As ListBox
    Friend WithEvents txtinput As TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Private Matrix_btnClicked As Integer
    Private str_funcName As String
    Private _Shift As Boolean
    Private _clickK As Boolean
    Private IsParsed As Boolean
    Private mystats As stats
    ''' <summary>
    ''' These New initializers run in the constructor after MyBase.New and before
    ''' InitializeComponent, so the list, the parser and the FuncClass object exist before any
    ''' control is created.
    ''' </summary>
    Private arrlst As New ArrayList
    Private MyParser As New clsExpressionParser
    Private func As New FuncClass
    ''' <summary>
    ''' AppPath() is put before it, so DATA.txt lies beside the program.
    ''' </summary>
    Private path As String = "\DATA.txt"
    Private bmp1 As Bitmap
    Private int_Width As Integer
    Private int_Height As Integer
    Private pbtn As PictureButton()
    Private Menubtn As PictureButton()
    Private Unitbtn As PictureButton()
    Private Tipbtn As PictureButton()
    Private Statsbtn As PictureButton()
    Private txt_tip As String
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    Private bool_Menu As Boolean
    Private bool_MenuPnl As Boolean
    Private bool_Unit As Boolean
    Private bool_Tip As Boolean
    Private bool_Loaded As Boolean
    Private str_UnitClicked As String
    Private To_Fact As To_Unit
    Friend WithEvents lst_Prop As System.Windows.Forms.ListBox
    Friend WithEvents lst_From_To As System.Windows.Forms.ListBox
    Friend WithEvents Pic_Tip As System.Windows.Forms.PictureBox
    Friend WithEvents txt_To As System.Windows.Forms.TextBox
    Friend WithEvents Pic_TipTxt As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Info As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Property As System.Windows.Forms.Label
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents lbl_To As System.Windows.Forms.Label
    Friend WithEvents lbl_Percent As System.Windows.Forms.Label
    Friend WithEvents lbl_Person As System.Windows.Forms.Label
    Friend WithEvents lstBack As System.Windows.Forms.ListBox
    Friend WithEvents lbl_Size_To As System.Windows.Forms.Label
    Friend WithEvents Panel_Menu As System.Windows.Forms.Panel
    Friend WithEvents cmb_Matrix As System.Windows.Forms.ComboBox
    Friend WithEvents txt_From As System.Windows.Forms.TextBox
    ''' <summary>
    ''' VB array bounds are upper indices, so Factor(2) holds three Doubles, Factor(0) through
    ''' Factor(2), each starting at 0.
    ''' </summary>
    Dim Factor(2) As Double
    Private Converted1 As Double
    Dim strVal As String
    Private ExpLen As Integer
    Dim counter As Integer
    Private NoBrackets As Boolean
    Dim OpenBracketError As Boolean
    Dim CloseBracketError As Boolean
    Dim OpenBracketsNo As Integer
    Dim CloseBracketsNo As Integer
    ''' <summary>
    ''' ExpString(100) gives 101 slots, indices 0 to 100, each Nothing until assigned.
    ''' </summary>
    Dim ExpString(100) As String
    Dim strFunc As String
    Dim strmem As String
    Dim a As Integer
    ''' <summary>
    ''' CType(0, String) converts the integer 0, so flap11 starts as the one-character text "0".
    ''' </summary>
    Dim flap11 As String = CType(0, String)
    Dim varvalue As String
    Dim varval As String
    Friend WithEvents Row_UpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Column_UpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label

    ''' <summary>
    ''' The order matters: InitializeComponent must create and assign the controls before
    ''' FitScreen(Me) runs, so that FitScreen receives a form whose controls already exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        FitScreen(Me)
    End Sub

    ''' <summary>
    ''' Passes the disposing flag straight to Form.Dispose and does no work of its own.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
