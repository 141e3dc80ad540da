Imports Microsoft.WindowsCE.Forms
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB array bounds are inclusive: (4) holds five entries, indices 0 to 4, and (8) holds nine.
    ''' </summary>
    Dim uval_converted(4) As String
    ''' <summary>
    ''' Has the same nine slots as arrFieldValues, just as uval_converted and arrtxtValues share
    ''' five, so one index can serve each pair.
    ''' </summary>
    Dim output_converted(8) As String
    Dim arrtxtValues(4) As String
    Dim arrFieldValues(8) As Double
    ''' <summary>
    ''' New Integer gives zero, so xxx starts at 0 with each new form.
    ''' </summary>
    Dim xxx As New Integer
    ''' <summary>
    ''' One parser instance is created per form and reused for the life of the form.
    ''' </summary>
    Dim MyParser1 As New clsExpressionParser
    ''' <summary>
    ''' Starts at 0, like xxx_tabpage2 below.
    ''' </summary>
    Dim tabpage_remain As New Integer
    Dim xxx_tabpage2 As New Integer
    ''' <summary>
    ''' The 0 is converted to text, so flap11 starts as the string "0".
    ''' </summary>
    Private flap11 As String = 0

    ''' <summary>
    ''' InitializeComponent runs after the base constructor; none of the controls exist until it has
    ''' run.
    ''' </summary>
    Public Sub New()
        ' MyBase.New has to come first in the constructor, before any control is built.
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to the base Form, so any cleanup here comes from Form's own Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by 
    'the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommonFormELECT))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ImList3 = New System.Windows.Forms.ImageList
        Me.ImListsqok = New System.Windows.Forms.ImageList
        Me.ImListlanok = New System.Windows.Forms.ImageList
        Me.ImList2p = New System.Windows.Forms.ImageList
        Me.ImList2 = New System.Windows.Forms.ImageList
        Me.ImListsq = New System.Windows.Forms.ImageList
        Me.ImageList1 = New System.Windows.Forms.ImageList
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(248, 4)
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'ImList3
        '
        Me.ImList3.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImList3.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImList3.ImageSize = New System.Drawing.Size(92, 33)
        '
        'ImListsqok
        '
        Me.ImListsqok.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImListsqok.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImListsqok.ImageSize = New System.Drawing.Size(89, 23)
        '
        'ImListlanok
        '
        Me.ImListlanok.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImListlanok.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImListlanok.ImageSize = New System.Drawing.Size(26, 97)
        '
        'ImList2p
        '
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.ImList2p.ImageSize = New System.Drawing.Size(45, 33)
        '
        'ImList2
        '
        Me.ImList2.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource30"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource31"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource32"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource33"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource34"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource35"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource36"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource37"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource38"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource39"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource40"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource41"), System.Drawing.Image))
        Me.ImList2.ImageSize = New System.Drawing.Size(45, 33)
        '
        'ImListsq
        '
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource42"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource43"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource44"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource45"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource46"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource47"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource48"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource49"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource50"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource51"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource52"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource53"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource54"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource55"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource56"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource57"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource58"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource59"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource60"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource61"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource62"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource63"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource64"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource65"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource66"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource67"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource68"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource69"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource70"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource71"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource72"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource73"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource74"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource75"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource76"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource77"), System.Drawing.Image))
        Me.ImListsq.ImageSize = New System.Drawing.Size(45, 23)
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource78"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource79"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource80"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource81"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(110, 24)
        '
        'CommonFormELECT
        '
        Me.Controls.Add(Me.TextBox1)
        Me.MinimizeBox = False

    End Sub

    ''' <summary>
    ''' Focus that lands on the label is passed on to TextBox1, so the label does not keep it.
    ''' </summary>
    Private Sub Label1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.GotFocus
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Same focus hand-off as Label1.
    ''' </summary>
    Private Sub lblTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle.GotFocus
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Inserts strNV at the caret of txtCommon, replacing any selected text, so "00" adds both
    ''' characters in one press. txtCommon gets focus first, so input goes there after a keypad
    ''' button is pressed. No value is returned.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        txtCommon.Focus()
        ' With no selection this inserts at the caret and moves the caret past the new text, so
        ' key presses build the number left to right.
        txtCommon.SelectedText = strNV
    End Function
    ''' <summary>
    ''' Drops the last character of the text, e.g. "12.5" gives "12.". For empty or all-blank input
    ''' nothing is assigned, so the result is Nothing. The trim only guards the check: "12 " loses
    ''' its trailing space, not the 2.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            ' Mid keeps characters 1 to Len - 1, so a single character such as "7" gives Mid("7",
            ' 1, 0), the empty string, not Nothing.
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)

        End If

    End Function
    ''' <summary>
    ''' Inserts whatever decimalSeparator holds rather than a fixed ".".
    ''' </summary>
    Private Sub but_dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_dec.Click
        ' Goes through NumDisplay like the digit keys, so it also replaces any selected text.
        NumDisplay(decimalSeparator)

    End Sub

    Private Sub but_00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_00.Click
        NumDisplay("00")

    End Sub

    Private Sub but_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_0.Click
        NumDisplay("0")

    End Sub

    Private Sub but_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_1.Click
        NumDisplay("1")

    End Sub

    Private Sub but_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_2.Click
        NumDisplay("2")

    End Sub

    Private Sub but_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_3.Click
        NumDisplay("3")
    End Sub

    Private Sub but_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_4.Click
        NumDisplay("4")

    End Sub

    Private Sub but_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_5.Click
        NumDisplay("5")

    End Sub

    Private Sub but_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_6.Click
        NumDisplay("6")

    End Sub

    Private Sub but_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_7.Click
        NumDisplay("7")

    End Sub

    Private Sub but_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_8.Click
        NumDisplay("8")

    End Sub

    Private Sub but_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_9.Click
        ' Like the other digit keys, this passes one character, so each press adds exactly one
        ' digit at the caret.
        NumDisplay("9")

    End Sub


End Class
