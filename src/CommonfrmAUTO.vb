' Holds the state and control declarations for a .NET Compact Framework Windows Forms form, with
' Microsoft.WindowsCE.Forms among the imports. Public string fields let other code read and set
' values on the form, while private strings, flags, doubles and counters keep working values
' between event handlers. The region declares each list box, panel, label, radio button, menu
' item, text box, standard button and PictureButton as a Friend WithEvents field, so methods can
' bind to their events with Handles clauses.
Imports EngCalc.PrintcrlPC
Imports Microsoft.WindowsCE.Forms
Imports System.Data.SqlClient
Imports System
Imports System.ComponentModel
Imports System.Math
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These String fields start as Nothing until assigned. VB concatenation and the = operator
    ''' treat Nothing as an empty string, but calling a member such as Length on an unassigned one
    ''' throws NullReferenceException.
    ''' </summary>
    Public strprop As String
    Public sidval As String
    Private cnv1 As String
    Private cnv2 As String
    Private cnv3 As String
    Private cnv4 As String
    Private str_passwd As String
    Public strval1 As String
    Public strval2 As String
    Public base_uid As String
    Public unit_from As String
    Public cv1 As String
    Public num As String
    Public strfirmdi As String
    Public strfirmdiot As String
    Private FromIndex As String
    Private d1 As String
    Private f1 As String
    Private f3 As String
    Private v As String
    Private c As String
    Private c1 As String
    Private c2 As String
    Private c3 As String
    ''' <summary>
    ''' Declared with no As clause, so it is typed Object, accepts any value and is late-bound on
    ''' member access.
    ''' </summary>
    Public tempx

    ''' <summary>
    ''' Declared without bounds, the array stays Nothing until it is assigned or sized with ReDim,
    ''' so indexing it first throws.
    ''' </summary>
    Public MAILARR() As String
    Private i As Integer
    ''' <summary>
    ''' Boolean fields start as False and Double fields as 0 until code assigns them.
    ''' </summary>
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    Private bool_msg As Boolean
    Private rG As Double
    Private pres As Double
    Private Vwire As String
    ''' <summary>
    ''' Byte holds only 0 to 255; converting a larger or negative value into it raises
    ''' OverflowException.
    ''' </summary>
    Private bytCntrIndex1 As Byte
    Private Iput1 As Double
    ''' <summary>
    ''' Dim at class level gives the same Private access as the fields above.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim flgip As Integer
    Dim preventres As Boolean

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' With WithEvents, assigning a different control to one of these fields moves its
    ''' Handles-clause handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents lstbox As System.Windows.Forms.ListBox
    Friend WithEvents Panel4lst As System.Windows.Forms.Panel
    Friend WithEvents lblshowpnl As System.Windows.Forms.Label
    Friend WithEvents option_y As System.Windows.Forms.RadioButton
    Friend WithEvents option_n As System.Windows.Forms.RadioButton
    Friend WithEvents OptionOK As System.Windows.Forms.Button
    Friend WithEvents OptionCan As System.Windows.Forms.Button
    Friend WithEvents pnl_options As System.Windows.Forms.Panel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Button_cancel As System.Windows.Forms.Button
    Friend WithEvents Button_save As System.Windows.Forms.Button
    Friend WithEvents TextBox_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_2 As System.Windows.Forms.Label
    Friend WithEvents Panel_save As System.Windows.Forms.Panel
    Friend WithEvents Panel_18 As System.Windows.Forms.Panel
    Friend WithEvents Panel_6 As System.Windows.Forms.Panel
    Friend WithEvents lblValues6 As System.Windows.Forms.Label
    Friend WithEvents lblValO2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblValuesN1 As System.Windows.Forms.Label
    Friend WithEvents butlan_ok As PictureButton
    Friend WithEvents lblValuesN2 As System.Windows.Forms.Label
    Friend WithEvents lblValuesN3 As System.Windows.Forms.Label
    Friend WithEvents butpot_ok As PictureButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents but_ok As PictureButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_calc As System.Windows.Forms.Button
    Friend WithEvents but_save As System.Windows.Forms.Button
    Friend WithEvents but_uconv As PictureButton
    Friend WithEvents but_clear As System.Windows.Forms.Button
    Friend WithEvents but_calc1 As System.Windows.Forms.Button
    Friend WithEvents but_save1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these buttons directly, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents but_c As PictureButton
    Friend WithEvents but_clear1 As System.Windows.Forms.Button
    Friend WithEvents but_bcsp As PictureButton
    Friend WithEvents but_clr As PictureButton
    Friend WithEvents but_ad As PictureButton
    Friend WithEvents but_e As PictureButton
    Friend WithEvents but_pi As PictureButton
    Friend WithEvents but_9 As PictureButton
    Friend WithEvents but_dec As PictureButton
    Friend WithEvents but_0 As PictureButton
    Friend WithEvents but_8 As PictureButton
    Friend WithEvents but_00 As PictureButton
    Friend WithEvents but_7 As PictureButton
    Friend WithEvents but_1 As PictureButton
    Friend WithEvents but_6 As PictureButton
    Friend WithEvents but_2 As PictureButton
    Friend WithEvents but_5 As PictureButton
    Friend WithEvents but_4 As PictureButton
    Friend WithEvents but_3 As PictureButton
#End Region
End Class
