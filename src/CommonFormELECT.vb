' Declares the controls and state of a Windows CE form: menu items, panels, an on-screen keypad of
' picture buttons, option radio buttons, a list box, combo boxes and image lists, plus string,
' numeric and flag fields. Controls are declared WithEvents so that handler methods can bind to
' their events through Handles clauses. System.Math is imported so its functions can be called
' without the Math prefix.
Imports System.Math

Imports Microsoft.WindowsCE.Forms
Imports EngCalc.ClsInputOutputValidation
Imports EngCalculation.commonfunclibEDCAL
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents pnltitle As System.Windows.Forms.Panel
    Friend WithEvents txtCommon As System.Windows.Forms.TextBox
    Friend WithEvents Pnlkeybrdnew As System.Windows.Forms.Panel
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel_6 As System.Windows.Forms.Panel
#End Region



    ''' <summary>
    ''' Public fields can be read and set by any code holding a reference to the form, while the Dim
    ''' fields below are Private to the class because Dim at class level means Private.
    ''' </summary>
    Public strprop As String

    Public sidval As String

    Dim cnv3 As String
    Dim cnv4 As String
    Dim str_passwd As String

    Public strval1 As String
    Public strval2 As String

    Public base_uid As String
    Public unit_from As String
    Public cv1 As String
    Public num As String
    Public strfirmdi As String
    Public strfirmdiot As String

    ''' <summary>
    ''' FromIndex is typed String rather than a numeric type.
    ''' </summary>
    Dim FromIndex As String
    Dim d1 As String
    Dim f1 As String
    Dim f3 As String
    Dim v As String
    Dim c As String
    Dim c1 As String
    Dim c2 As String
    Dim c3 As String
    ''' <summary>
    ''' Declared without bounds, so the array stays Nothing until it is assigned or ReDim'd, and
    ''' indexing it before that throws.
    ''' </summary>
    Public MAILARR() As String

    Dim i As Integer
    ''' <summary>
    ''' Each of the four flags starts False, the default for Boolean fields.
    ''' </summary>
    Dim bool_Intialize As Boolean, bool_LandScape As Boolean, bool_Potrait As Boolean, bool_msg As Boolean

    ''' <summary>
    ''' In VB.NET the trailing As Double applies to both names, so rG and pres are both Double and
    ''' start at 0.
    ''' </summary>
    Dim rG, pres As Double
    Dim Vwire As String

    ''' <summary>
    ''' Byte is unsigned and holds only 0 to 255, so a value stored here can never be negative.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    Dim KeyAscii As Double
    Dim piMenuLeft As Double, piMenuTop As Double
    Dim flgip As Integer
    Dim preventres As Boolean

    ''' <summary>
    ''' PictureButton comes from the EngCalc namespace and binds its events through WithEvents the
    ''' same way the standard controls do.
    ''' </summary>
    Friend WithEvents butlan_ok As EngCalc.PictureButton
    Friend WithEvents butpot_ok As EngCalc.PictureButton
    Friend WithEvents but_ok As EngCalc.PictureButton
    Friend WithEvents but_uconv As EngCalc.PictureButton
    Friend WithEvents but_c As EngCalc.PictureButton
    Friend WithEvents but_bcsp As EngCalc.PictureButton
    Friend WithEvents but_clr As EngCalc.PictureButton
    Friend WithEvents but_ad As EngCalc.PictureButton
    Friend WithEvents pnl_options As System.Windows.Forms.Panel
    Friend WithEvents but_e As EngCalc.PictureButton
    Friend WithEvents but_pi As EngCalc.PictureButton
    Friend WithEvents but_9 As EngCalc.PictureButton
    Friend WithEvents OptionCan As System.Windows.Forms.Button
    Friend WithEvents but_8 As EngCalc.PictureButton
    Friend WithEvents but_7 As EngCalc.PictureButton
    Friend WithEvents but_6 As EngCalc.PictureButton
    Friend WithEvents OptionOK As System.Windows.Forms.Button
    Friend WithEvents option_n As System.Windows.Forms.RadioButton
    Friend WithEvents option_y As System.Windows.Forms.RadioButton
    Friend WithEvents but_5 As EngCalc.PictureButton
    Friend WithEvents but_4 As EngCalc.PictureButton
    Friend WithEvents but_3 As EngCalc.PictureButton
    Friend WithEvents but_2 As EngCalc.PictureButton
    Friend WithEvents lblshowpnl As System.Windows.Forms.Label
    Friend WithEvents but_1 As EngCalc.PictureButton
    Friend WithEvents Panel4lst As System.Windows.Forms.Panel
    Friend WithEvents lstbox As System.Windows.Forms.ListBox
    Friend WithEvents unitok As EngCalc.PictureButton
    Friend WithEvents but_00 As EngCalc.PictureButton
    Friend WithEvents butcnl As EngCalc.PictureButton
    ''' <summary>
    ''' InputPanel is the Windows CE soft input panel, and WithEvents lets its EnabledChanged event
    ''' be handled.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents but_0 As EngCalc.PictureButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each ImageList holds its own image collection.
    ''' </summary>
    Friend WithEvents ImList3 As System.Windows.Forms.ImageList
    Friend WithEvents but_dec As EngCalc.PictureButton
    Friend WithEvents ImListsqok As System.Windows.Forms.ImageList
    Friend WithEvents tboxtitle As System.Windows.Forms.TextBox
    Friend WithEvents ImListlanok As System.Windows.Forms.ImageList
    Friend WithEvents ImList2p As System.Windows.Forms.ImageList
    Friend WithEvents ImList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsq As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblValO6 As System.Windows.Forms.Label
    Friend WithEvents txtValOP5 As System.Windows.Forms.TextBox
    Friend WithEvents lblValues9 As System.Windows.Forms.Label
    Friend WithEvents lblValues8 As System.Windows.Forms.Label
    Friend WithEvents cboval7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdfull As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These are plain Button controls rather than PictureButtons.
    ''' </summary>
    Friend WithEvents cmd34 As System.Windows.Forms.Button
    Friend WithEvents cmd14 As System.Windows.Forms.Button
    Friend WithEvents cmd12 As System.Windows.Forms.Button
    Friend WithEvents cmd58 As System.Windows.Forms.Button
End Class
