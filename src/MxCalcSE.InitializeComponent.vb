Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MxCalcSE))
        Me.txtVal = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl_To = New System.Windows.Forms.Label
        Me.lbl_From = New System.Windows.Forms.Label
        Me.lbl_Property = New System.Windows.Forms.Label
        Me.txt_To = New System.Windows.Forms.TextBox
        Me.txt_From = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cbConstant = New System.Windows.Forms.ListBox
        Me.lstInfo = New System.Windows.Forms.ListBox
        Me.txtinput = New System.Windows.Forms.TextBox
        Me.lstBack = New System.Windows.Forms.ListBox
        Me.PnlStatistics = New System.Windows.Forms.Panel
        Me.PanelInput = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.lbl_Column = New System.Windows.Forms.Label
        Me.lbl_Row = New System.Windows.Forms.Label
        Me.Column_UpDown = New System.Windows.Forms.NumericUpDown
        Me.Row_UpDown = New System.Windows.Forms.NumericUpDown
        Me.cmb_Matrix = New System.Windows.Forms.ComboBox
        Me.btn_Close = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.lbl_Size_To = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Pnl_Tip = New System.Windows.Forms.Panel
        Me.lbl_Percent = New System.Windows.Forms.Label
        Me.lbl_Person = New System.Windows.Forms.Label
        Me.txt_Percent = New System.Windows.Forms.TextBox
        Me.txt_Person = New System.Windows.Forms.TextBox
        Me.Pic_Left = New System.Windows.Forms.PictureBox
        Me.Pic_Right = New System.Windows.Forms.PictureBox
        Me.Pic_Angle = New System.Windows.Forms.PictureBox
        Me.Pic_Dec = New System.Windows.Forms.PictureBox
        Me.ImageList2 = New System.Windows.Forms.ImageList
        Me.Pic_TipTxt = New System.Windows.Forms.PictureBox
        Me.Pic_Tip = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList
        Me.Pic_Info = New System.Windows.Forms.PictureBox
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        '
        'txtVal
        '
        Me.txtVal.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtVal.Location = New System.Drawing.Point(2, 0)
        Me.txtVal.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtVal.Size = New System.Drawing.Size(235, 26)
        Me.txtVal.Text = ""
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lbl_To)
        Me.Panel3.Controls.Add(Me.lbl_From)
        Me.Panel3.Controls.Add(Me.lbl_Property)
        Me.Panel3.Controls.Add(Me.txt_To)
        Me.Panel3.Controls.Add(Me.txt_From)
        Me.Panel3.Location = New System.Drawing.Point(-6, 2)
        Me.Panel3.Size = New System.Drawing.Size(240, 110)
        Me.Panel3.Visible = False
        '
        'lbl_To
        '
        Me.lbl_To.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_To.ForeColor = System.Drawing.Color.Black
        Me.lbl_To.Location = New System.Drawing.Point(4, 64)
        Me.lbl_To.Size = New System.Drawing.Size(200, 14)
        Me.lbl_To.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_From
        '
        Me.lbl_From.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_From.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_From.Location = New System.Drawing.Point(4, 24)
        Me.lbl_From.Size = New System.Drawing.Size(200, 14)
        Me.lbl_From.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Property
        '
        Me.lbl_Property.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Property.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Property.Location = New System.Drawing.Point(4, 0)
        Me.lbl_Property.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Property.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_To
        '
        Me.txt_To.Location = New System.Drawing.Point(4, 78)
        Me.txt_To.Size = New System.Drawing.Size(200, 22)
        Me.txt_To.Text = ""
        '
        'txt_From
        '
        Me.txt_From.Location = New System.Drawing.Point(4, 42)
        Me.txt_From.Size = New System.Drawing.Size(200, 22)
        Me.txt_From.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cbConstant)
        Me.Panel4.Location = New System.Drawing.Point(2, 122)
        Me.Panel4.Size = New System.Drawing.Size(236, 142)
        Me.Panel4.Visible = False
        '
        'cbConstant
        '
        Me.cbConstant.Items.Add("PI")
        Me.cbConstant.Items.Add("e")
        Me.cbConstant.Items.Add("Pythagoras Constant")
        Me.cbConstant.Items.Add("Eulers Constant")
        Me.cbConstant.Items.Add("Golden Ratio")
        Me.cbConstant.Items.Add("Boltzman Constant")
        Me.cbConstant.Items.Add("Avogadro Constant")
        Me.cbConstant.Items.Add("Planck Constant")
        Me.cbConstant.Items.Add("Atomic Mass")
        Me.cbConstant.Items.Add("Electron Mass")
        Me.cbConstant.Items.Add("Faraday Constant")
        Me.cbConstant.Size = New System.Drawing.Size(236, 142)
        '
        'lstInfo
        '
        Me.lstInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lstInfo.Location = New System.Drawing.Point(0, 42)
        Me.lstInfo.Size = New System.Drawing.Size(240, 223)
        Me.lstInfo.Visible = False
        '
        'txtinput
        '
        Me.txtinput.Location = New System.Drawing.Point(2, 0)
        Me.txtinput.Text = ""
        Me.txtinput.Visible = False
        '
        'lstBack
        '
        Me.lstBack.Location = New System.Drawing.Point(160, 178)
        Me.lstBack.Size = New System.Drawing.Size(22, 30)
        Me.lstBack.Visible = False
        '
        'PnlStatistics
        '
        Me.PnlStatistics.Controls.Add(Me.PanelInput)
        Me.PnlStatistics.Controls.Add(Me.C1FlexGrid1)
        Me.PnlStatistics.Controls.Add(Me.Label7)
        Me.PnlStatistics.Controls.Add(Me.Label6)
        Me.PnlStatistics.Location = New System.Drawing.Point(0, 42)
        Me.PnlStatistics.Size = New System.Drawing.Size(240, 226)
        Me.PnlStatistics.Visible = False
        '
        'PanelInput
        '
        Me.PanelInput.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelInput.Controls.Add(Me.btnCancel)
        Me.PanelInput.Controls.Add(Me.btnOk)
        Me.PanelInput.Controls.Add(Me.lbl_Column)
        Me.PanelInput.Controls.Add(Me.lbl_Row)
        Me.PanelInput.Controls.Add(Me.Column_UpDown)
        Me.PanelInput.Controls.Add(Me.Row_UpDown)
        Me.PanelInput.Controls.Add(Me.cmb_Matrix)
        Me.PanelInput.Controls.Add(Me.btn_Close)
        Me.PanelInput.Controls.Add(Me.lbl_Header)
        Me.PanelInput.Controls.Add(Me.lbl_Size_To)
        Me.PanelInput.Controls.Add(Me.TextBox1)
        Me.PanelInput.Location = New System.Drawing.Point(3, 73)
        Me.PanelInput.Size = New System.Drawing.Size(160, 103)
        Me.PanelInput.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(75, 75)
        Me.btnCancel.Size = New System.Drawing.Size(62, 20)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(6, 75)
        Me.btnOk.Size = New System.Drawing.Size(62, 20)
        Me.btnOk.Text = "OK"
        '
        'lbl_Column
        '
        Me.lbl_Column.Location = New System.Drawing.Point(57, 67)
        Me.lbl_Column.Size = New System.Drawing.Size(50, 12)
        Me.lbl_Column.Text = "Column"
        '
        'lbl_Row
        '
        Me.lbl_Row.Location = New System.Drawing.Point(6, 67)
        Me.lbl_Row.Size = New System.Drawing.Size(35, 12)
        Me.lbl_Row.Text = "Rows"
        '
        'Column_UpDown
        '
        Me.Column_UpDown.Location = New System.Drawing.Point(57, 81)
        Me.Column_UpDown.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Column_UpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Column_UpDown.Size = New System.Drawing.Size(49, 20)
        Me.Column_UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Row_UpDown
        '
        Me.Row_UpDown.Location = New System.Drawing.Point(6, 81)
        Me.Row_UpDown.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Row_UpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Row_UpDown.Size = New System.Drawing.Size(49, 20)
        Me.Row_UpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmb_Matrix
        '
        Me.cmb_Matrix.Location = New System.Drawing.Point(6, 43)
        Me.cmb_Matrix.Size = New System.Drawing.Size(132, 22)
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_Close.Location = New System.Drawing.Point(133, 1)
        Me.btn_Close.Size = New System.Drawing.Size(21, 19)
        Me.btn_Close.Text = "x"
        '
        'lbl_Header
        '
        Me.lbl_Header.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Header.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Header.Size = New System.Drawing.Size(159, 22)
        Me.lbl_Header.Text = "New Data"
        '
        'lbl_Size_To
        '
        Me.lbl_Size_To.Location = New System.Drawing.Point(6, 26)
        Me.lbl_Size_To.Size = New System.Drawing.Size(58, 15)
        Me.lbl_Size_To.Text = "Copy To :"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(42, 30)
        Me.TextBox1.Size = New System.Drawing.Size(38, 22)
        Me.TextBox1.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(76, 82)
        Me.Label7.Size = New System.Drawing.Size(68, 16)
        Me.Label7.Text = "DATA"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(2, 82)
        Me.Label6.Size = New System.Drawing.Size(68, 16)
        '
        'Pnl_Tip
        '
        Me.Pnl_Tip.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Pnl_Tip.Controls.Add(Me.lbl_Percent)
        Me.Pnl_Tip.Controls.Add(Me.lbl_Person)
        Me.Pnl_Tip.Controls.Add(Me.txt_Percent)
        Me.Pnl_Tip.Controls.Add(Me.txt_Person)
        Me.Pnl_Tip.Location = New System.Drawing.Point(258, 14)
        Me.Pnl_Tip.Size = New System.Drawing.Size(240, 80)
        Me.Pnl_Tip.Visible = False
        '
        'lbl_Percent
        '
        Me.lbl_Percent.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Percent.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Percent.Location = New System.Drawing.Point(6, 42)
        Me.lbl_Percent.Size = New System.Drawing.Size(82, 14)
        Me.lbl_Percent.Text = "Total/Person"
        '
        'lbl_Person
        '
        Me.lbl_Person.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Person.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Person.Location = New System.Drawing.Point(6, 2)
        Me.lbl_Person.Size = New System.Drawing.Size(78, 14)
        Me.lbl_Person.Text = "Tip Amount"
        '
        'txt_Percent
        '
        Me.txt_Percent.Location = New System.Drawing.Point(6, 58)
        Me.txt_Percent.ReadOnly = True
        Me.txt_Percent.Size = New System.Drawing.Size(148, 22)
        Me.txt_Percent.Text = ""
        '
        'txt_Person
        '
        Me.txt_Person.Location = New System.Drawing.Point(6, 18)
        Me.txt_Person.ReadOnly = True
        Me.txt_Person.Size = New System.Drawing.Size(148, 22)
        Me.txt_Person.Text = ""
        '
        'Pic_Left
        '
        Me.Pic_Left.Location = New System.Drawing.Point(4, 26)
        Me.Pic_Left.Size = New System.Drawing.Size(22, 14)
        '
        'Pic_Right
        '
        Me.Pic_Right.Location = New System.Drawing.Point(214, 26)
        Me.Pic_Right.Size = New System.Drawing.Size(22, 14)
        '
        'Pic_Angle
        '
        Me.Pic_Angle.Location = New System.Drawing.Point(50, 26)
        Me.Pic_Angle.Size = New System.Drawing.Size(22, 14)
        '
        'Pic_Dec
        '
        Me.Pic_Dec.Location = New System.Drawing.Point(92, 26)
        Me.Pic_Dec.Size = New System.Drawing.Size(22, 14)
        '
        'ImageList2
        '
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImageList2.ImageSize = New System.Drawing.Size(22, 14)
        '
        'Pic_TipTxt
        '
        Me.Pic_TipTxt.Location = New System.Drawing.Point(28, 26)
        Me.Pic_TipTxt.Size = New System.Drawing.Size(184, 14)
        Me.Pic_TipTxt.Visible = False
        '
        'Pic_Tip
        '
        Me.Pic_Tip.Location = New System.Drawing.Point(134, 26)
        Me.Pic_Tip.Size = New System.Drawing.Size(22, 14)
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(27, 14)
        '
        'Pic_Info
        '
        Me.Pic_Info.Location = New System.Drawing.Point(176, 26)
        Me.Pic_Info.Size = New System.Drawing.Size(27, 14)
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.Cols.Count = 3
        Me.C1FlexGrid1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C1FlexGrid1.Location = New System.Drawing.Point(2, 101)
        Me.C1FlexGrid1.Rows.Count = 8
        Me.C1FlexGrid1.Size = New System.Drawing.Size(236, 124)
        Me.C1FlexGrid1.Styles.Alternate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.C1FlexGrid1.Styles.Alternate.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.EmptyArea.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.C1FlexGrid1.Styles.EmptyArea.Border.Color = System.Drawing.SystemColors.ControlDarkDark
        Me.C1FlexGrid1.Styles.Fixed.BackColor = System.Drawing.SystemColors.Control
        Me.C1FlexGrid1.Styles.Fixed.Border.Color = System.Drawing.SystemColors.ControlDark
        Me.C1FlexGrid1.Styles.Fixed.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.C1FlexGrid1.Styles.Focus.BackColor = System.Drawing.SystemColors.HighlightText
        Me.C1FlexGrid1.Styles.Focus.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.Frozen.BackColor = System.Drawing.Color.Beige
        Me.C1FlexGrid1.Styles.Frozen.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.Highlight.BackColor = System.Drawing.SystemColors.Highlight
        Me.C1FlexGrid1.Styles.Highlight.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.Highlight.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.C1FlexGrid1.Styles.Normal.BackColor = System.Drawing.SystemColors.HighlightText
        Me.C1FlexGrid1.Styles.Normal.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.Search.BackColor = System.Drawing.SystemColors.Highlight
        Me.C1FlexGrid1.Styles.Search.Border.Color = System.Drawing.Color.SteelBlue
        Me.C1FlexGrid1.Styles.Search.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.C1FlexGrid1.SupportInfo = "6wDLDooHQgZfAL4O3wanB0UATg5PBn8H1gCgDmIGyAdkAKoO1wa+B44Amg5hBvEHbwB3DvQG"
        '
        'MxCalcSE
        '
        Me.ClientSize = New System.Drawing.Size(576, 270)
        Me.Controls.Add(Me.Pic_TipTxt)
        Me.Controls.Add(Me.Pic_Info)
        Me.Controls.Add(Me.Pic_Tip)
        Me.Controls.Add(Me.Pic_Dec)
        Me.Controls.Add(Me.Pic_Angle)
        Me.Controls.Add(Me.Pic_Right)
        Me.Controls.Add(Me.Pic_Left)
        Me.Controls.Add(Me.Pnl_Tip)
        Me.Controls.Add(Me.PnlStatistics)
        Me.Controls.Add(Me.lstBack)
        Me.Controls.Add(Me.txtinput)
        Me.Controls.Add(Me.txtVal)
        Me.Controls.Add(Me.lstInfo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.MinimizeBox = False
        Me.Text = "MxCalc"

    End Sub

#End Region

End Class
