Partial Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtValOP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP0 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues0 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN0 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN2 As System.Windows.Forms.TextBox
    Friend WithEvents Pnlkeybrdnew As System.Windows.Forms.Panel
    Friend WithEvents pnltitle As System.Windows.Forms.Panel
    Friend WithEvents tboxtitle As System.Windows.Forms.TextBox
    Friend WithEvents txtCommon As System.Windows.Forms.TextBox
    Friend WithEvents unitok As EngCalc.PictureButton
    Friend WithEvents butcnl As EngCalc.PictureButton

#Region " Windows Form Designer generated code "


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub


    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ImList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsqok As System.Windows.Forms.ImageList
    Friend WithEvents ImListlanok As System.Windows.Forms.ImageList
    Friend WithEvents ImList2p As System.Windows.Forms.ImageList
    Friend WithEvents ImList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImListsq As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommonfrmAUTO))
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
        'CommonfrmAUTO
        '
        Me.Controls.Add(Me.TextBox1)
        Me.MinimizeBox = False

    End Sub

#End Region

    Dim uval_converted(4) As String
    Dim output_converted(8) As String
    Dim arrtxtValues(4) As String
    Dim arrFieldValues(8) As Double
    Public xxx As Integer
    Dim a$, d$

    Dim MyParser1 As New clsExpressionParser
    Public tabpage_remain As Integer
    Public xxx_tabpage2 As Integer
    Private Sub Label1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.GotFocus

        Me.TextBox1.Focus()
    End Sub
    Private Sub lblTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle.GotFocus
        Me.TextBox1.Focus()
    End Sub
    Private Function NumDisplay(ByVal strNV As String)
        txtCommon.Focus()
        txtCommon.SelectedText = strNV
    End Function
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
    End Function

    Private Sub but_dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_dec.Click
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
        NumDisplay("9")
    End Sub


    Dim flap11 As String = 0
    Private Sub but_ad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ad.Click
        If txtCommon.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Example Software")
            Exit Sub
        End If
        If Not IsNumeric(txtCommon.Text) Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Example Software")
            Exit Sub
        End If
        If flap11 = 0 Then
            txtCommon.Text = -1 * CDbl(txtCommon.Text)
            flap11 = 1
        ElseIf flap11 = 1 Then
            txtCommon.Text = -1 * CDbl(txtCommon.Text)
            flap11 = 0
        End If

    End Sub

    Private Sub but_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_e.Click
        NumDisplay("2" & decimalSeparator & "71828182845904")
    End Sub

    Private Sub but_pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_pi.Click
        NumDisplay("3" & decimalSeparator & "141592654")
    End Sub

    Private Sub but_bcsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_bcsp.Click
        txtCommon.Text = MidValBS(txtCommon.Text)
    End Sub

    Private Sub butpot_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butpot_ok.Click
        inputpanel_ok_false()
    End Sub
    Private Sub butlan_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butlan_ok.Click
        inputpanel_ok_false()
    End Sub
    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        inputpanel_ok_false()
    End Sub
    Public Sub inputpanel_ok_false()
        If Me.TabControl1.SelectedIndex = 0 Then
            If txt_input_id = 1 Then
                txtValues0.Text = txtCommon.Text
            ElseIf txt_input_id = 2 Then
                txtValues1.Text = txtCommon.Text
            ElseIf txt_input_id = 3 Then
                txtValues2.Text = txtCommon.Text
            ElseIf txt_input_id = 4 Then
                txtValues3.Text = txtCommon.Text
            End If
        ElseIf Me.TabControl1.SelectedIndex = 1 Then
            If txt_otput_id = 0 Then
                txtValOP0.Text = txtCommon.Text
            ElseIf txt_otput_id = 1 Then
                txtValOP1.Text = txtCommon.Text
            ElseIf txt_otput_id = 2 Then
                txtValOP2.Text = txtCommon.Text
            ElseIf txt_otput_id = 3 Then
                txtValOP3.Text = txtCommon.Text
            ElseIf txt_otput_id = 4 Then
                txtValuesN0.Text = txtCommon.Text
            ElseIf txt_otput_id = 5 Then
                txtValuesN1.Text = txtCommon.Text
            ElseIf txt_otput_id = 6 Then
                txtValuesN2.Text = txtCommon.Text
            End If
        End If

        Pnlkeybrdnew.Visible = False
        pnltitle.Visible = False
        TabControl1.Visible = True

    End Sub
    Private Sub but_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_c.Click
        Pnlkeybrdnew.Visible = False
        pnltitle.Visible = False
        TabControl1.Visible = True

    End Sub
    Sub clear_textboxes()
        If TabControl1.SelectedIndex = 0 Then
            If txt_input_id = 1 Then
                txtValues0.Text = ""
            ElseIf txt_input_id = 2 Then
                txtValues1.Text = ""
            ElseIf txt_input_id = 3 Then
                txtValues2.Text = ""
            ElseIf txt_input_id = 4 Then
                txtValues3.Text = ""
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If txt_otput_id = 0 Then
                txtValOP0.Text = ""
            ElseIf txt_otput_id = 1 Then
                txtValOP1.Text = ""
            ElseIf txt_otput_id = 2 Then
                txtValOP2.Text = ""
            ElseIf txt_otput_id = 3 Then
                txtValOP3.Text = ""
            ElseIf txt_otput_id = 4 Then
                txtValuesN0.Text = ""
            ElseIf txt_otput_id = 5 Then
                txtValuesN1.Text = ""
            ElseIf txt_otput_id = 6 Then
                txtValuesN2.Text = ""
            End If
        End If
        Label1.Text = ""
        lblTitle.Text = ""
        txtCommon.Text = ""
    End Sub
    Private Sub but_clr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_clr.Click
        clear_textboxes()
        Label1.Text = ""
        lblTitle.Text = ""

    End Sub
    Private Sub txtCommon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommon.TextChanged
        If Me.TabControl1.SelectedIndex = 0 Then
            Dim var As String = Me.tboxtitle.Text.Substring(0, InStr(Me.tboxtitle.Text, "="))
            Me.tboxtitle.Text = var + Me.txtCommon.Text
            Me.Label1.Text = Me.tboxtitle.Text
        ElseIf Me.TabControl1.SelectedIndex = 1 Then
            Dim var As String = Me.tboxtitle.Text.Substring(0, InStr(Me.tboxtitle.Text, "="))
            Me.tboxtitle.Text = var + Me.txtCommon.Text
            Me.lblTitle.Text = Me.tboxtitle.Text
        End If
    End Sub

End Class
