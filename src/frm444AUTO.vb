' Declares the controls and form-level state of a Windows CE form built on the .NET Compact
' Framework. The form takes up to four numeric inputs in text boxes, each with its own label,
' inside scrolling panels. Input comes from an on-screen keypad of picture buttons for digits,
' decimal point, pi, e, clear, backspace, unit conversion and OK. The form also declares yes/no
' radio buttons, a list box, option and save panels, and several image lists. The fields below the
' controls keep input numbers, strings and flags that every member of the class can share for as
' long as the form exists.
Imports System.Math
Imports System.Convert
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.WindowsCE.Forms
Imports System.Resources

Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents lets methods of this class bind to the control's events with Handles clauses, and
    ''' assigning a new control to the field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents lblvalues1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues4 As System.Windows.Forms.TextBox
    Friend WithEvents lblvalues2 As System.Windows.Forms.Label
    Friend WithEvents lblvalues3 As System.Windows.Forms.Label
    Friend WithEvents lblvalues4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    ''' <summary>
    ''' lblTitle is declared as a TextBox, not a Label, so it has TextBox members such as ReadOnly
    ''' and can accept typed text.
    ''' </summary>
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents Pnlkeybrdnew As System.Windows.Forms.Panel
    Friend WithEvents txtCommon As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The keypad keys are EngCalc.PictureButton instances, while Buttoncancel, Buttonsave,
    ''' OptionOK and OptionCan are standard Buttons.
    ''' </summary>
    Friend WithEvents but_dec As EngCalc.PictureButton
    Friend WithEvents but_0 As EngCalc.PictureButton
    Friend WithEvents but_00 As EngCalc.PictureButton
    Friend WithEvents but_1 As EngCalc.PictureButton
    Friend WithEvents but_2 As EngCalc.PictureButton
    Friend WithEvents but_3 As EngCalc.PictureButton
    Friend WithEvents but_4 As EngCalc.PictureButton
    Friend WithEvents but_5 As EngCalc.PictureButton
    Friend WithEvents but_6 As EngCalc.PictureButton
    Friend WithEvents but_7 As EngCalc.PictureButton
    Friend WithEvents but_8 As EngCalc.PictureButton
    Friend WithEvents but_9 As EngCalc.PictureButton
    Friend WithEvents but_pi As EngCalc.PictureButton
    Friend WithEvents but_e As EngCalc.PictureButton
    Friend WithEvents but_ad As EngCalc.PictureButton
    Friend WithEvents but_clr As EngCalc.PictureButton
    Friend WithEvents but_bcsp As EngCalc.PictureButton
    Friend WithEvents but_c As EngCalc.PictureButton
    Friend WithEvents but_uconv As EngCalc.PictureButton
    Friend WithEvents but_ok As EngCalc.PictureButton
    Friend WithEvents butpot_ok As EngCalc.PictureButton
    Friend WithEvents butlan_ok As EngCalc.PictureButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Buttoncancel As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents option_n As System.Windows.Forms.RadioButton
    Friend WithEvents option_y As System.Windows.Forms.RadioButton
    Friend WithEvents lstbox As System.Windows.Forms.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsq As System.Windows.Forms.ImageList
    Friend WithEvents ImList2 As System.Windows.Forms.ImageList
    Friend WithEvents pnl_options As System.Windows.Forms.Panel
    Friend WithEvents OptionCan As System.Windows.Forms.Button
    Friend WithEvents ImList2p As System.Windows.Forms.ImageList
    Friend WithEvents ImListlanok As System.Windows.Forms.ImageList
    Friend WithEvents ImListsqok As System.Windows.Forms.ImageList
    Friend WithEvents Panelsave As System.Windows.Forms.Panel
    Friend WithEvents ImList3 As System.Windows.Forms.ImageList
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents butcnl As EngCalc.PictureButton
    Friend WithEvents Buttonsave As System.Windows.Forms.Button
    Friend WithEvents OptionOK As System.Windows.Forms.Button
    Friend WithEvents unitok As EngCalc.PictureButton
    Friend WithEvents lblshowpnl As System.Windows.Forms.Label


    'Global Declaration
    Dim a As String
    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this class, and FromIndex is a String
    ''' despite its name.
    ''' </summary>
    Dim FromIndex As String
    Dim d1 As String
    Dim d As String
    Dim f As String
    Dim f1 As String
    Dim f3 As String
    Dim v As String
    Dim c As String
    Dim c1 As String
    Dim c2 As String
    Dim c3 As String
    ''' <summary>
    ''' Because tempx is typed Object, it can hold any value, but using its members needs either a
    ''' cast or late binding resolved at run time.
    ''' </summary>
    Public tempx As Object
    ''' <summary>
    ''' MAILARR has no bounds, so it stays Nothing until it is assigned or ReDim'd, and indexing it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Public MAILARR() As String
    Dim i As Integer
    ''' <summary>
    ''' A Byte only holds 0 to 255, so with VB's default overflow checking, storing 255 + 1 back
    ''' here throws OverflowException.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    ''' <summary>
    ''' The Double fields start at 0.0, and dividing by one of them while it is still zero gives
    ''' Infinity or NaN instead of throwing.
    ''' </summary>
    Dim Iput1 As Double
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim Iput2 As Double
    Dim z As Double
    Dim Iput3 As Double
    Dim Iput4 As Double
    ''' <summary>
    ''' flgip and flag start at 0, and the three Boolean flags below start False until something
    ''' assigns them.
    ''' </summary>
    Dim flgip As Integer
    Dim flag As Integer
    Dim bool_Intialize As Boolean
    Dim bool_LandScape As Boolean
    Dim bool_Potrait As Boolean

    ' array for storing converted input values

    ' array for storing converted output value
    ''' <summary>
    ''' In VB.NET all four of these are typed String, not just the last one, so none of them is an
    ''' Object.
    ''' </summary>
    Dim cnv1, cnv2, cnv3, cnv4 As String
    ''' <summary>
    ''' String fields start as Nothing; VB's = and &amp; operators treat Nothing as an empty string,
    ''' but calling a member such as Length on it throws.
    ''' </summary>
    Dim str_passwd As String
    Public strval1 As String
    Public strval2 As String
    Public base_uid As String
    Public unit_from As String
    Public cv1 As String
    Public num As String
    Public strfirmdi As String

    ''' <summary>
    ''' The Public fields can be read and written from outside the class through any instance of
    ''' this form.
    ''' </summary>
    Public strfirmdiot As String

    Public strprop As String
    Public sidval As String


End Class
