' Declares the controls and form-level state of a Windows Forms form. The controls are four input
' text boxes with labels, a menu, scroll and save panels, a panel of PictureButton keys, an
' options panel with two radio buttons, a list box and several image lists. Each control is
' declared WithEvents, so methods of the class can attach to its events with a Handles clause. The
' fields after the region hold strings, numbers and flags at form scope, so every member of the
' class can share them.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Math
Imports System.Net.Mail
Imports CConv
Imports CUtil
Imports MathParser


Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#Region " From This Line Up To #End Region, Don't Modify"

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only
    ''' this form.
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
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panelsave As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonsave As System.Windows.Forms.Button
    Friend WithEvents Buttoncancel As System.Windows.Forms.Button
    Friend WithEvents Pnlkeybrdnew As System.Windows.Forms.Panel
    Friend WithEvents txtCommon As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These keys use the PictureButton type rather than a standard Button, and image lists of the
    ''' form can supply their pictures.
    ''' </summary>
    Friend WithEvents but_dec As PictureButton
    Friend WithEvents but_0 As PictureButton
    Friend WithEvents but_00 As PictureButton
    Friend WithEvents but_1 As PictureButton
    Friend WithEvents but_2 As PictureButton
    Friend WithEvents but_3 As PictureButton
    Friend WithEvents but_4 As PictureButton
    Friend WithEvents but_5 As PictureButton
    Friend WithEvents but_6 As PictureButton
    Friend WithEvents but_7 As PictureButton
    Friend WithEvents but_8 As PictureButton
    Friend WithEvents but_9 As PictureButton
    Friend WithEvents but_pi As PictureButton
    Friend WithEvents but_e As PictureButton
    Friend WithEvents but_ad As PictureButton
    Friend WithEvents but_clr As PictureButton
    Friend WithEvents but_bcsp As PictureButton
    Friend WithEvents but_c As PictureButton
    Friend WithEvents but_uconv As PictureButton
    Friend WithEvents but_ok As PictureButton
    Friend WithEvents butpot_ok As PictureButton
    Friend WithEvents butlan_ok As PictureButton
    Friend WithEvents pnl_options As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents OptionCan As System.Windows.Forms.Button
    Friend WithEvents OptionOK As System.Windows.Forms.Button
    Friend WithEvents option_n As System.Windows.Forms.RadioButton
    Friend WithEvents option_y As System.Windows.Forms.RadioButton
    Friend WithEvents lblshowpnl As System.Windows.Forms.Label
    Friend WithEvents lstbox As System.Windows.Forms.ListBox
    Friend WithEvents unitok As PictureButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsq As System.Windows.Forms.ImageList
    Friend WithEvents butcnl As PictureButton
    Friend WithEvents ImList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImList2p As System.Windows.Forms.ImageList
    Friend WithEvents ImListlanok As System.Windows.Forms.ImageList
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ImList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsqok As System.Windows.Forms.ImageList
#End Region

#End Region

    ''' <summary>
    ''' With one As clause after a list of names, each name takes that type, so all four of cnv1 to
    ''' cnv4 are String and start as Nothing.
    ''' </summary>
    Dim cnv1, cnv2, cnv3, cnv4 As String
    Dim ans1, ans2, ans3, ans4 As String
    Dim str_passwd As String
    ''' <summary>
    ''' With no As clause, tempx is typed Object, and this declaration compiles only with Option
    ''' Strict Off.
    ''' </summary>
    Public tempx
    ''' <summary>
    ''' The array is declared without a size, so it stays Nothing until it is assigned or given a
    ''' size with ReDim.
    ''' </summary>
    Public MAILARR() As String
    Dim i As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255, so with default checked arithmetic, adding 1 to 255 throws an
    ''' OverflowException.
    ''' </summary>
    Private bytCntrIndex1 As Byte
    Dim Iput1 As Double
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim Iput2 As Double
    Dim z As Double
    Dim Iput3 As Double
    Dim Iput4 As Double
    Dim flgip As Integer
    Dim flag As Integer
    ''' <summary>
    ''' These Boolean fields start as False until the code sets them.
    ''' </summary>
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    Public strval1, strval2, base_uid As String
    Public unit_from, cv1, num As String
    Public strfirmdi, strfirmdiot As String
    ''' <summary>
    ''' Every name in this list, from a through f3, is a String, not only f3.
    ''' </summary>
    Dim a, FromIndex, d1, d, f, f1, f3 As String
    Dim v, c, c1, c2, c3 As String
    Public strprop, sidval As String

End Class
