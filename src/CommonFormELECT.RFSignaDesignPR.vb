' Builds a two-tab screen: an Input tab with a frequency box and five wave-fraction buttons, and
' an Output tab with text boxes for the results. Each tab has a fixed title box in a 34-pixel
' header panel, a 228×240 panel for the fields, and a vertical scroll bar beside that panel. The
' routine only sets positions, sizes, captions and parent links, and attaches no event handlers.
' Every control it touches must already exist before it runs, because the first property set on a
' Nothing field throws a NullReferenceException.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Graphics

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds each tab page to TabControl1 and fills the pages, then places TabControl1 on the form
    ''' after its children are set up.
    ''' </summary>
    Public Sub frm4RFSigna_DesignPR()
        ' The order of the Add calls sets the tab order, so Input is index 0 and Output is index
        ' 1.
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)

        ' Makes the screen open on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        ' The scroll bar sits at x 227, so it runs along the right edge of the 228-pixel-wide
        ' scroll panel.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(420, 242)
        Me.TabPage1.Text = "Input"

        'cmd14
        Me.cmd14.Location = New System.Drawing.Point(84, 136)
        ' The five wave buttons are 72×20 and stand in two columns at x 30 and x 134, with rows
        ' near y 78 and y 106–108. The 1/4 Wave button sits alone and centred at x 84, y 136.
        Me.cmd14.Size = New System.Drawing.Size(72, 20)
        Me.cmd14.Text = "1/4 Wave"
        'cmd12
        Me.cmd12.Location = New System.Drawing.Point(134, 108)
        Me.cmd12.Size = New System.Drawing.Size(72, 20)
        Me.cmd12.Text = "1/2 Wave"
        'cmd58
        Me.cmd58.Location = New System.Drawing.Point(30, 106)
        Me.cmd58.Size = New System.Drawing.Size(72, 20)
        Me.cmd58.Text = "5/8Wave"
        'cmd34
        Me.cmd34.Location = New System.Drawing.Point(134, 78)
        Me.cmd34.Size = New System.Drawing.Size(72, 20)
        Me.cmd34.Text = "3/4 Wave"
        'cmdfull
        Me.cmdfull.Location = New System.Drawing.Point(30, 78)
        Me.cmdfull.Size = New System.Drawing.Size(72, 20)
        Me.cmdfull.Text = "Full Wave"
        'Lable title Input
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is a text-box type used as a
        ' read-only-looking title strip, and it starts empty.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""

        'txtValues0
        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        ' The caption spans x 2 to 128 (2 + 126), so the frequency box starts right where its
        ' caption ends.
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Frequency (MHz)"

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        ' The lower output group stacks its rows at y 130, 154 and 182, below the divider at y
        ' 122.
        Me.lblValO6.Location = New System.Drawing.Point(4, 182)
        Me.lblValO6.Size = New System.Drawing.Size(134, 30)
        Me.lblValO6.Text = "Frequency Wavelength (m)"
        Me.txtValOP5.Location = New System.Drawing.Point(144, 182)
        Me.txtValOP5.Size = New System.Drawing.Size(78, 22)
        Me.lblValO5.Location = New System.Drawing.Point(52, 156)
        Me.lblValO5.Size = New System.Drawing.Size(124, 20)
        Me.lblValO5.Text = "Meter Band At About"
        Me.txtValOP4.Location = New System.Drawing.Point(178, 154)
        Me.txtValOP4.Size = New System.Drawing.Size(45, 22)
        ' txtValOP3 (x 2) and txtValOP4 (x 178) frame lblValO5 (x 52), so this row reads as a
        ' sentence: value, "Meter Band At About", value.
        Me.txtValOP3.Location = New System.Drawing.Point(2, 154)
        Me.txtValOP3.Size = New System.Drawing.Size(45, 22)
        Me.lblValO4.Location = New System.Drawing.Point(4, 130)
        Me.lblValO4.Size = New System.Drawing.Size(218, 20)
        Me.lblValO4.Text = "Frequency Wavelength Is Within The "
        Me.lblValO3.Location = New System.Drawing.Point(4, 88)
        Me.lblValO3.Size = New System.Drawing.Size(134, 30)
        Me.lblValO3.Text = "Frequency Designated (MHz)"

        'title label output screen
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""

        ' txtValOP2 at x 144 sits just right of lblValO3, which spans x 4 to 138.
        Me.txtValOP2.Location = New System.Drawing.Point(144, 88)
        Me.txtValOP2.Size = New System.Drawing.Size(78, 22)
        Me.txtValOP1.Location = New System.Drawing.Point(178, 62)
        Me.txtValOP1.Size = New System.Drawing.Size(45, 22)
        ' txtValOP0 and txtValOP1 frame lblValO2 in the same way as the lower group. This fills in
        ' the sentence started by lblValO1 on the row above.
        Me.txtValOP0.Location = New System.Drawing.Point(2, 62)
        Me.txtValOP0.Size = New System.Drawing.Size(45, 22)
        Me.lblValO2.Location = New System.Drawing.Point(50, 64)
        Me.lblValO2.Size = New System.Drawing.Size(124, 20)
        Me.lblValO2.Text = "Meter Band At About"
        Me.lblValO1.Location = New System.Drawing.Point(4, 38)
        Me.lblValO1.Size = New System.Drawing.Size(218, 20)
        Me.lblValO1.Text = "Frequency Designation Is Within The "


        'Common Panels INPUT
        Me.Panelscroll1.Controls.Add(Me.cmd14)
        Me.Panelscroll1.Controls.Add(Me.cmd12)
        Me.Panelscroll1.Controls.Add(Me.cmd58)
        Me.Panelscroll1.Controls.Add(Me.cmd34)
        Me.Panelscroll1.Controls.Add(Me.cmdfull)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        ' No Location is set, so the panel stays at its default place. Its height matches the
        ' 240-pixel scroll area.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 240)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The y offset of −4 plus the title box's own y of 4 puts the title at y 0 on the tab
        ' page.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With the default Minimum of 0, the scroll bar's range is 0 to 91.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        'Panel OutPut controls
        'Panelscroll2
        Me.Panelscroll2.Controls.Add(Me.Panel4)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO6)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP5)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 240)

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Me.Panel4.BackColor = System.Drawing.Color.Black
        ' This 2-pixel black strip at y 122 forms a divider line. It separates the upper output
        ' group (rows ending by y 118) from the lower one (starting at y 130).
        Me.Panel4.Location = New System.Drawing.Point(0, 122)
        Me.Panel4.Size = New System.Drawing.Size(228, 2)
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' The save panel spans y 80 to 202 (80 + 122) on top of the output fields. It starts
        ' hidden, so the results stay visible until it is shown.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' The save panel's label and buttons set their own Tahoma fonts, so they do not take the
        ' form's font.
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' TabControl1 is added to the form only after all of its pages and children are filled in.
        Me.Controls.Add(Me.TabControl1)

        ' Attaches MainMenu1 as the form's menu bar.
        Menu = MainMenu1

        ' Removes the minimize button from the form's title bar.
        MinimizeBox = False


    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
