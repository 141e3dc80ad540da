Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel6 As System.Windows.Forms.Panel
#Region "Private Declarations"

#End Region 'Private Declarations


    Public Sub frm4WireTension_DesignPR()


        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)

        'TabControl1
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        '    TabPage1

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"
        '    VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)
        '    Paneliput
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        '    Label1
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        '    Panelscroll1
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval5)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.cboval3)
        Me.Panelscroll1.Controls.Add(Me.cboval4)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues7)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 240)
        '    lblValues4
        Me.lblValues4.Location = New System.Drawing.Point(0, 114)
        Me.lblValues4.Size = New System.Drawing.Size(128, 20)
        Me.lblValues4.Text = "Weight Multiplier"
        '    lblValues3
        Me.lblValues3.Location = New System.Drawing.Point(0, 88)
        Me.lblValues3.Size = New System.Drawing.Size(128, 20)
        Me.lblValues3.Text = "Coefficient of Friction "
        '    lblValues2
        Me.lblValues2.Location = New System.Drawing.Point(0, 62)
        Me.lblValues2.Size = New System.Drawing.Size(128, 20)
        Me.lblValues2.Text = "Size"
        '    lblValues1
        Me.lblValues1.Location = New System.Drawing.Point(0, 36)
        Me.lblValues1.Size = New System.Drawing.Size(128, 20)
        Me.lblValues1.Text = "Material"
        '    txtValues0
        Me.txtValues0.Location = New System.Drawing.Point(128, 166)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        '    cboval5
        Me.cboval5.Location = New System.Drawing.Point(128, 192)
        Me.cboval5.Size = New System.Drawing.Size(98, 22)
        '    cboval1
        Me.cboval1.Location = New System.Drawing.Point(128, 62)
        Me.cboval1.Size = New System.Drawing.Size(98, 22)
        '    cboval2
        Me.cboval2.Location = New System.Drawing.Point(128, 88)
        Me.cboval2.Size = New System.Drawing.Size(98, 22)
        '    cboval3
        Me.cboval3.Location = New System.Drawing.Point(128, 114)
        Me.cboval3.Size = New System.Drawing.Size(98, 22)
        '    cboval4
        Me.cboval4.Location = New System.Drawing.Point(128, 140)
        Me.cboval4.Size = New System.Drawing.Size(98, 22)
        '    cboval0
        Me.cboval0.Location = New System.Drawing.Point(128, 36)
        Me.cboval0.Size = New System.Drawing.Size(98, 22)
        '    lblValues7
        Me.lblValues7.Location = New System.Drawing.Point(0, 192)
        Me.lblValues7.Size = New System.Drawing.Size(128, 20)
        Me.lblValues7.Text = "Adder-Subtractor "
        '    lblValues6
        Me.lblValues6.Location = New System.Drawing.Point(0, 166)
        Me.lblValues6.Size = New System.Drawing.Size(128, 20)
        Me.lblValues6.Text = "Length (ft) "
        '    lblValues5
        Me.lblValues5.Location = New System.Drawing.Point(0, 140)
        Me.lblValues5.Size = New System.Drawing.Size(128, 20)
        Me.lblValues5.Text = "Number of Conductors "

        '    TabPage2
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"
        '    VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
        '    Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        '    lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        '    Panelscroll2
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 240)
        '    txtValOP4
        Me.txtValOP4.Location = New System.Drawing.Point(124, 174)
        Me.txtValOP4.Size = New System.Drawing.Size(100, 22)
        '    txtValOP3
        Me.txtValOP3.Location = New System.Drawing.Point(124, 140)
        Me.txtValOP3.Size = New System.Drawing.Size(100, 22)
        '    txtValOP2
        Me.txtValOP2.Location = New System.Drawing.Point(124, 106)
        Me.txtValOP2.Size = New System.Drawing.Size(100, 22)
        '    txtValOP1
        Me.txtValOP1.Location = New System.Drawing.Point(124, 72)
        Me.txtValOP1.Size = New System.Drawing.Size(100, 22)
        '    txtValOP0
        Me.txtValOP0.Location = New System.Drawing.Point(124, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(100, 22)
        '    lblValO5
        Me.lblValO5.Location = New System.Drawing.Point(2, 174)
        Me.lblValO5.Size = New System.Drawing.Size(120, 30)
        Me.lblValO5.Text = "Pulling Tension (lb)"
        '    lblValO4
        Me.lblValO4.Location = New System.Drawing.Point(2, 140)
        Me.lblValO4.Size = New System.Drawing.Size(120, 30)
        Me.lblValO4.Text = "Maximum Pulling Length (ft)"
        '    lblValO3
        Me.lblValO3.Location = New System.Drawing.Point(2, 106)
        Me.lblValO3.Size = New System.Drawing.Size(120, 30)
        Me.lblValO3.Text = "Maximum Pulling Tension (lb)"
        '    lblValO2
        Me.lblValO2.Location = New System.Drawing.Point(2, 72)
        Me.lblValO2.Size = New System.Drawing.Size(120, 30)
        Me.lblValO2.Text = "Total Weight of one foot of wire(s)"
        '    lblValO1
        Me.lblValO1.Location = New System.Drawing.Point(2, 38)
        Me.lblValO1.Size = New System.Drawing.Size(120, 30)
        Me.lblValO1.Text = "Circular mil area "
        ' Panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
        ' PANEL6
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        ' PANEL18
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '   label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        '   TEXTBOX3
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        '   buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '   buttoncancel
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        Me.Controls.Add(Me.TabControl1)

        Menu = MainMenu1
        MinimizeBox = False
    End Sub


End Class 'CommonFormELECT
