Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Private f As String
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtValues0 As System.Windows.Forms.TextBox
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Paneloput As System.Windows.Forms.Panel
    Friend WithEvents Panelscroll2 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents lblValuesN1 As System.Windows.Forms.Label
    Friend WithEvents lblValuesN2 As System.Windows.Forms.Label
    Friend WithEvents lblValuesN3 As System.Windows.Forms.Label
    Friend WithEvents txtValuesN0 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_calc As System.Windows.Forms.Button
    Friend WithEvents but_save As System.Windows.Forms.Button
    Friend WithEvents but_clear As System.Windows.Forms.Button
    Friend WithEvents but_calc1 As System.Windows.Forms.Button
    Friend WithEvents but_save1 As System.Windows.Forms.Button
    Friend WithEvents but_clear1 As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panelsave As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonsave As System.Windows.Forms.Button
    Friend WithEvents Buttoncancel As System.Windows.Forms.Button
    Friend WithEvents Panel_18 As System.Windows.Forms.Panel
    Friend WithEvents Panel_save As System.Windows.Forms.Panel
    Friend WithEvents Label_2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_3 As System.Windows.Forms.TextBox
    Friend WithEvents Button_save As System.Windows.Forms.Button
    Friend WithEvents Button_cancel As System.Windows.Forms.Button

    'Windows Form Designer generated code 

    Public Sub frm4SPResistorLAND_Design()

        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(314, 187)
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(306, 161)
        TabPage1.Text = "SP Res"

        but_calc.Location = New System.Drawing.Point(40, 130)
        but_calc.Size = New System.Drawing.Size(70, 20)
        but_calc.Text = "Calculate"

        but_save.Location = New System.Drawing.Point(112, 130)
        but_save.Size = New System.Drawing.Size(70, 20)
        but_save.Text = "Save"

        but_clear.Location = New System.Drawing.Point(184, 130)
        but_clear.Size = New System.Drawing.Size(70, 20)
        but_clear.Text = "Clear"

        txtValues2.Location = New System.Drawing.Point(190, 104)
        txtValues2.Size = New System.Drawing.Size(112, 22)
        txtValues2.Text = ""


        lblValues3.Location = New System.Drawing.Point(2, 104)
        lblValues3.Size = New System.Drawing.Size(170, 22)
        lblValues3.Text = "Total Parallel R (ohm)"
        lblValues3.TextAlign = System.Drawing.ContentAlignment.TopCenter

        txtValues1.Location = New System.Drawing.Point(190, 74)
        txtValues1.Size = New System.Drawing.Size(112, 22)
        txtValues1.Text = ""

        txtValues0.Location = New System.Drawing.Point(190, 36)
        txtValues0.Size = New System.Drawing.Size(112, 22)
        txtValues0.Text = ""

        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""


        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(170, 22)
        lblValues2.Text = "Total Series R (ohm)"
        lblValues2.TextAlign = System.Drawing.ContentAlignment.TopCenter


        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(170, 22)
        lblValues1.Text = "Resistance (ohm)"
        lblValues1.TextAlign = System.Drawing.ContentAlignment.TopCenter


        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(704, 161)
        TabPage2.Text = "   R2"


        but_calc1.Location = New System.Drawing.Point(40, 130)
        but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"

        but_save1.Location = New System.Drawing.Point(112, 130)
        but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"

        but_clear1.Location = New System.Drawing.Point(184, 130)
        but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        txtValuesN2.Location = New System.Drawing.Point(190, 102)
        txtValuesN2.Size = New System.Drawing.Size(112, 22)
        txtValuesN2.Text = ""

        txtValuesN1.Location = New System.Drawing.Point(190, 68)
        txtValuesN1.Size = New System.Drawing.Size(112, 22)
        txtValuesN1.Text = ""

        txtValuesN0.Location = New System.Drawing.Point(190, 40)
        txtValuesN0.Size = New System.Drawing.Size(112, 22)
        txtValuesN0.Text = ""

        lblValuesN3.Location = New System.Drawing.Point(2, 104)
        lblValuesN3.Size = New System.Drawing.Size(170, 20)
        lblValuesN3.Text = "R2 (ohm)"
        lblValuesN3.TextAlign = System.Drawing.ContentAlignment.TopCenter


        lblValuesN2.Location = New System.Drawing.Point(2, 68)
        lblValuesN2.Size = New System.Drawing.Size(172, 20)
        lblValuesN2.Text = "Total R (ohm)"
        lblValuesN2.TextAlign = System.Drawing.ContentAlignment.TopCenter


        lblValuesN1.Location = New System.Drawing.Point(2, 42)
        lblValuesN1.Size = New System.Drawing.Size(172, 20)
        lblValuesN1.Text = "R1 (ohm)"
        lblValuesN1.TextAlign = System.Drawing.ContentAlignment.TopCenter

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = ""

        Panelscroll1.Controls.Add(Panel3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(txtValues2) '112, 22
        Panelscroll1.Controls.Add(but_calc)
        Panelscroll1.Controls.Add(but_save)
        Panelscroll1.Controls.Add(but_clear)

        Panelscroll1.Controls.Add(Panel_save)
        Panelscroll1.Size = New System.Drawing.Size(308, 184)

        Panel_save.BackColor = System.Drawing.Color.White
        Panel_save.Controls.Add(Panel_18)
        Panel_save.Controls.Add(Label_2)
        Panel_save.Controls.Add(TextBox_3)
        Panel_save.Controls.Add(Button_save)
        Panel_save.Controls.Add(Button_cancel)

        Panel_save.Location = New System.Drawing.Point(24, 36)
        Panel_save.Size = New System.Drawing.Size(260, 110)
        Panel_save.Visible = False

        Panel_18.BackColor = System.Drawing.Color.Black
        Panel_18.Location = New System.Drawing.Point(0, 2)
        Panel_18.Size = New System.Drawing.Size(1, 102)

        Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label_2.ForeColor = System.Drawing.Color.Black
        Label_2.Location = New System.Drawing.Point(6, 6)
        Label_2.Size = New System.Drawing.Size(250, 22)
        Label_2.Text = "File Name :"

        TextBox_3.Location = New System.Drawing.Point(4, 36)
        TextBox_3.Size = New System.Drawing.Size(252, 22)
        TextBox_3.Text = ""


        Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_save.Location = New System.Drawing.Point(22, 78)
        Button_save.Size = New System.Drawing.Size(70, 20)
        Button_save.Text = "Save"


        Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_cancel.Location = New System.Drawing.Point(154, 78)
        Button_cancel.Size = New System.Drawing.Size(70, 20)
        Button_cancel.Text = "Cancel"

        Paneliput.Controls.Add(Label1)
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)

        VScrollBar1.Location = New System.Drawing.Point(307, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 136)

        Panelscroll2.Controls.Add(Panel1)
        Panelscroll2.Controls.Add(lblValuesN2)
        Panelscroll2.Controls.Add(txtValuesN1)
        Panelscroll2.Controls.Add(txtValuesN2)
        Panelscroll2.Controls.Add(txtValuesN0)
        Panelscroll2.Controls.Add(lblValuesN1)
        Panelscroll2.Controls.Add(lblValuesN3)
        Panelscroll2.Controls.Add(but_calc1)
        Panelscroll2.Controls.Add(but_save1)
        Panelscroll2.Controls.Add(but_clear1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Location = New System.Drawing.Point(0, -4)
        Panelscroll2.Size = New System.Drawing.Size(308, 176)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)

        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 136)

        Panel3.BackColor = System.Drawing.Color.Black
        Panel3.Location = New System.Drawing.Point(0, 64)
        Panel3.Size = New System.Drawing.Size(308, 2)

        Panel1.BackColor = System.Drawing.Color.Black
        Panel1.Location = New System.Drawing.Point(0, 94)
        Panel1.Size = New System.Drawing.Size(308, 2)

        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        Panelsave.Visible = False

        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)

        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        MainMenu1.MenuItems.Add(MenuItem5)

        MenuItem5.Text = "Options"


        Me.ClientSize = New System.Drawing.Size(314, 189)
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub


End Class
