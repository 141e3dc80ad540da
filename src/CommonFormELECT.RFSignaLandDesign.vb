' Builds the layout of a two-tab form for wave and frequency figures. It sets only the positions,
' sizes, captions and nesting of controls, and wires no events. The Input tab holds a frequency
' field and five wave-fraction buttons. The Output tab holds two "band at about" readout rows,
' split by a rule, and a hidden save panel. The form then gets a menu bar. Every control
' referenced must already be constructed before the method runs, or the first member access throws
' a NullReferenceException.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO


Partial Public Class CommonFormELECT
  Inherits System.Windows.Forms.Form

#Region " Data Objects "

#End Region

#Region " Form Items "

#End Region


#Region " Design Form Layout "

  ''' <summary>
  ''' Builds each tab's child tree first and attaches the tab control to the form last. It can run
  ''' before or after the controls have their own properties, because each property set is
  ''' independent of its parent.
  ''' </summary>
  Sub frm4RFSignaLAND_Design()

    '----------------------------------
    'Tabs 
    '----------------------------------

    TabControl1.Controls.Add(TabPage1)
    TabControl1.Controls.Add(TabPage2)
    ' Opens the form on the Input tab.
    TabControl1.SelectedIndex = 0
    TabControl1.Size = New System.Drawing.Size(314, 187)

    '-------------------
    'Page 1
    TabPage1.Controls.Add(VScrollBar1)
    ' The input page stacks three parts: a header strip at the top, a content panel below it, and
    ' a scroll bar to the right of the content panel's 306-pixel width.
    TabPage1.Controls.Add(Paneliput)
    TabPage1.Controls.Add(Panelscroll1)

    TabPage1.Location = New System.Drawing.Point(4, 4)
    TabPage1.Size = New System.Drawing.Size(384, 161)
    TabPage1.Text = "Input"

    VScrollBar1.Location = New System.Drawing.Point(307, 29)
    ' The scroll bar range is 0 to 91. The content panel is 238 pixels tall, but the page is 161,
    ' so the lower part of the panel is cut off unless it is moved.
    VScrollBar1.Maximum = 91
    VScrollBar1.Size = New System.Drawing.Size(13, 136)

    Paneliput.Controls.Add(Label1)
    ' The strip is shifted up 4 pixels, and its child sits 4 pixels down, so the child lands at
    ' page y = -4 + 4 = 0. Its 30-pixel height ends at y 30, just above the scroll bar's top at
    ' 29.
    Paneliput.Location = New System.Drawing.Point(0, -4)
    Paneliput.Size = New System.Drawing.Size(320, 34)

    Label1.BackColor = System.Drawing.Color.Gainsboro
    Label1.Location = New System.Drawing.Point(0, 4)
    ' Despite its name, this control is set up as a multiline, vertically scrolling text field
    ' limited to 30 characters.
    Label1.MaxLength = 30
    Label1.Multiline = True
    Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Label1.Size = New System.Drawing.Size(320, 30)
    Label1.Text = ""

    Panelscroll1.Controls.Add(txtValues0)
    Panelscroll1.Controls.Add(cmd14)
    Panelscroll1.Controls.Add(cmd12)
    Panelscroll1.Controls.Add(cmd34)
    Panelscroll1.Controls.Add(cmd58)
    Panelscroll1.Controls.Add(cmdfull)
    Panelscroll1.Controls.Add(lblValues1)

    ' No location is set, so the content panel sits at its default origin. Its items start at y 36
    ' to stay clear of the 30-pixel header.
    Panelscroll1.Size = New System.Drawing.Size(306, 238)

    txtValues0.Location = New System.Drawing.Point(182, 36)
    txtValues0.Size = New System.Drawing.Size(122, 22)
    txtValues0.Text = ""

    ' The buttons form a staggered grid. Full and 3/4 Wave share row y 66, 5/8 and 1/2 Wave share
    ' row y 94, and 1/4 Wave sits alone at y 120 between the two columns.
    cmd14.Location = New System.Drawing.Point(108, 120)
    cmd14.Size = New System.Drawing.Size(72, 20)
    cmd14.Text = "1/4 Wave"

    cmd12.Location = New System.Drawing.Point(160, 94)
    cmd12.Size = New System.Drawing.Size(72, 20)
    cmd12.Text = "1/2 Wave"

    cmd34.Location = New System.Drawing.Point(160, 66)
    cmd34.Size = New System.Drawing.Size(72, 20)
    cmd34.Text = "3/4 Wave"

    cmd58.Location = New System.Drawing.Point(56, 94)
    cmd58.Size = New System.Drawing.Size(72, 20)
    cmd58.Text = "5/8Wave"

    cmdfull.Location = New System.Drawing.Point(56, 66)
    cmdfull.Size = New System.Drawing.Size(72, 20)
    cmdfull.Text = "Full Wave"

    lblValues1.Location = New System.Drawing.Point(2, 36)
    lblValues1.Size = New System.Drawing.Size(172, 22)
    lblValues1.Text = "Frequency (MHz)"

    '-------------------
    'Page 2

    TabPage2.Controls.Add(VScrollBar2)
    ' The output page repeats the input page's header, scroll bar and content-panel arrangement,
    ' with the same offsets and scroll range.
    TabPage2.Controls.Add(Paneloput)
    TabPage2.Controls.Add(Panelscroll2)

    TabPage2.Location = New System.Drawing.Point(4, 4)
    TabPage2.Size = New System.Drawing.Size(306, 161)
    TabPage2.Text = "Output"

    VScrollBar2.Location = New System.Drawing.Point(307, 29)
    VScrollBar2.Maximum = 91
    VScrollBar2.Size = New System.Drawing.Size(13, 136)

    Paneloput.Controls.Add(lblTitle)
    Paneloput.Location = New System.Drawing.Point(0, -4)
    Paneloput.Size = New System.Drawing.Size(320, 34)

    lblTitle.BackColor = System.Drawing.Color.Gainsboro
    lblTitle.Location = New System.Drawing.Point(0, 4)
    lblTitle.MaxLength = 30
    lblTitle.Multiline = True
    lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    lblTitle.Size = New System.Drawing.Size(320, 30)
    lblTitle.Text = ""

    Panelscroll2.Controls.Add(Panel4)
    Panelscroll2.Controls.Add(lblValO1)
    Panelscroll2.Controls.Add(lblValO3)
    Panelscroll2.Controls.Add(txtValOP2)
    Panelscroll2.Controls.Add(txtValOP1)
    Panelscroll2.Controls.Add(txtValOP0)
    Panelscroll2.Controls.Add(lblValO2)
    Panelscroll2.Controls.Add(lblValO6)
    Panelscroll2.Controls.Add(txtValOP5)
    Panelscroll2.Controls.Add(txtValOP4)
    Panelscroll2.Controls.Add(lblValO4)
    Panelscroll2.Controls.Add(txtValOP3)
    Panelscroll2.Controls.Add(lblValO5)

    ' The save panel is added to the content panel last, so it shares that panel's coordinate
    ' space.
    Panelscroll2.Controls.Add(Panelsave)    'adding save panel

    Panelscroll2.Size = New System.Drawing.Size(308, 238)

    'Save Panel
    Panelsave.BackColor = Color.White
    Panelsave.Controls.Add(Panel18)
    Panelsave.Controls.Add(Label2)
    Panelsave.Controls.Add(TextBox3)
    Panelsave.Controls.Add(Buttonsave)
    Panelsave.Controls.Add(Buttoncancel)
    Panelsave.Location = New System.Drawing.Point(24, 36)
    Panelsave.Size = New System.Drawing.Size(260, 110)
    ' The save panel starts hidden. Its child controls are fully laid out here, so only Visible
    ' needs to change to show it.
    Panelsave.Visible = False

    Panel18.BackColor = System.Drawing.Color.Black
    Panel18.Location = New System.Drawing.Point(0, 2)
    ' This is a 1-pixel black line, 102 pixels tall, along the panel's left edge, used as a
    ' border.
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


    ' This 2-pixel black rule at y 110 splits the frequency section (y 34 to 106) from the
    ' wavelength section (y 118 to 190).
    Panel4.BackColor = System.Drawing.Color.Black
    Panel4.Location = New System.Drawing.Point(0, 110)
    Panel4.Size = New System.Drawing.Size(308, 2)

    lblValO1.Location = New System.Drawing.Point(2, 34)
    lblValO1.Size = New System.Drawing.Size(302, 20)
    lblValO1.Text = "Frequency Designation Is Within The "

    lblValO3.Location = New System.Drawing.Point(2, 86)
    lblValO3.Size = New System.Drawing.Size(200, 20)
    lblValO3.Text = "Frequency Designated (MHz)"

    txtValOP2.Location = New System.Drawing.Point(206, 84)
    txtValOP2.Size = New System.Drawing.Size(98, 22)
    txtValOP2.Text = ""

    ' Row y 58 reads as one sentence, left to right: txtValOP0 (x 0), the caption lblValO2 (x
    ' 112), then txtValOP1 (x 238). The second section repeats this at y 142 with txtValOP3,
    ' lblValO5 and txtValOP4.
    txtValOP1.Location = New System.Drawing.Point(238, 58)
    txtValOP1.Size = New System.Drawing.Size(66, 22)
    txtValOP1.Text = ""

    txtValOP0.Location = New System.Drawing.Point(0, 58)
    txtValOP0.Size = New System.Drawing.Size(108, 22)
    txtValOP0.Text = ""

    lblValO2.Location = New System.Drawing.Point(112, 60)
    lblValO2.Size = New System.Drawing.Size(124, 20)
    lblValO2.Text = "Meter Band At About"

    lblValO6.Location = New System.Drawing.Point(2, 170)
    lblValO6.Size = New System.Drawing.Size(200, 20)
    lblValO6.Text = "Frequency Wavelength (m)"

    ' txtValOP5 sits at y 168, which is below the 161-pixel page height. It can only be seen if
    ' the content panel is moved up.
    txtValOP5.Location = New System.Drawing.Point(206, 168)
    txtValOP5.Size = New System.Drawing.Size(98, 22)
    txtValOP5.Text = ""

    txtValOP4.Location = New System.Drawing.Point(238, 142)
    txtValOP4.Size = New System.Drawing.Size(66, 22)
    txtValOP4.Text = ""

    lblValO4.Location = New System.Drawing.Point(2, 118)
    lblValO4.Size = New System.Drawing.Size(302, 20)
    lblValO4.Text = "Frequency Wavelength Is Within The "

    txtValOP3.Location = New System.Drawing.Point(0, 142)
    txtValOP3.Size = New System.Drawing.Size(108, 22)
    txtValOP3.Text = ""

    lblValO5.Location = New System.Drawing.Point(112, 144)
    lblValO5.Size = New System.Drawing.Size(124, 20)
    lblValO5.Text = "Meter Band At About"

    '----------------------------------
    'Menu Items 
    '----------------------------------

    MainMenu1.MenuItems.Add(MenuItem2)
    MainMenu1.MenuItems.Add(MenuItem3)
    MainMenu1.MenuItems.Add(MenuItem5)

    MenuItem2.Text = "Save|"
    MenuItem3.Text = "Clear|"
    MenuItem5.Text = "Options"

    '----------------------------------
    'Form 
    '----------------------------------

    Me.ClientSize = New System.Drawing.Size(314, 166)

    Me.Controls.Add(TabControl1)
    ' The menu takes effect only once it is assigned to the form here. Populating MainMenu1 alone
    ' does not show it.
    Me.Menu = MainMenu1
    Me.MinimizeBox = False

  End Sub

#End Region

End Class
