' Builds a two-tab screen: an Input tab with four labelled entry fields (copper ounce, dielectric
' constant, trace run width and substrate height) and an Output tab with four labelled result
' boxes (effective dielectric constant, effective trace width, effective substrate height and
' impedance). Both tabs share the same structure: a header strip in a panel, a vertical scroll
' bar, and a content panel holding the rows. The Output content panel also holds a save panel,
' with a file-name box and Save and Cancel buttons, which starts hidden. The method only lays out
' and nests controls and wires no events, so every field it touches must already hold a control
' object before it is called.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    Public Sub frm4BoardEtch_DesignPR()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Both pages are added first, so index 0 exists and the form opens on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"

        ' The bar sits just under the 30-pixel header strip and runs to y = 29 + 217 = 246;
        ' VScrollBar2 uses the same geometry and range.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel is shifted up 4 pixels and its child down 4, so the header strip's top edge
        ' lands at y = 0 on the tab page.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        ' This header is set up with text-box properties: multiline with a vertical scroll bar,
        ' capped at 30 characters and starting empty.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        ' No Location is set, so the panel keeps the default origin; its first row starts at y =
        ' 36, below the 30-pixel header.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' Input rows are 32 pixels apart (36, 68, 100, 132), and each field lines up with the
        ' label at the same y. Field numbers run one lower than label numbers: cboval0 goes with
        ' lblValues1, txtValues0 with lblValues2, txtValues1 with lblValues3 and txtValues2 with
        ' lblValues4. Labels span x = 2 to 128 and fields span 130 to 226, inside the 228-pixel
        ' panel.
        Me.txtValues2.Location = New System.Drawing.Point(130, 132)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)

        Me.txtValues1.Location = New System.Drawing.Point(130, 100)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)

        Me.txtValues0.Location = New System.Drawing.Point(130, 68)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)

        Me.cboval0.Location = New System.Drawing.Point(130, 36)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)

        Me.lblValues4.Location = New System.Drawing.Point(2, 132)
        Me.lblValues4.Size = New System.Drawing.Size(126, 22)
        Me.lblValues4.Text = "Substrate Height (mil)"

        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(126, 22)
        Me.lblValues3.Text = "Trace Run Width (mil)"

        Me.lblValues2.Location = New System.Drawing.Point(2, 68)
        Me.lblValues2.Size = New System.Drawing.Size(126, 22)
        Me.lblValues2.Text = "Dielectric Constant "

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Copper Ounce"


        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)

        ' Output labels are 30 pixels tall so their two-line captions fit, and the rows are 38
        ' pixels apart (38, 76, 114, 152).
        Me.lblValO3.Location = New System.Drawing.Point(0, 114)
        Me.lblValO3.Size = New System.Drawing.Size(126, 30)
        Me.lblValO3.Text = "Effective Substrate Height (mil)"

        Me.lblValO2.Location = New System.Drawing.Point(0, 76)
        Me.lblValO2.Size = New System.Drawing.Size(126, 30)
        Me.lblValO2.Text = "Effective Trace Run Width (mil)"

        Me.lblValO1.Location = New System.Drawing.Point(0, 38)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Effective Dielectric Constant"

        ' As on the Input tab, box numbers run one lower than label numbers: txtValOP0 goes with
        ' lblValO1 and txtValOP3 with lblValO4, the impedance row at y = 152.
        Me.txtValOP3.Location = New System.Drawing.Point(126, 152)
        Me.txtValOP3.Size = New System.Drawing.Size(100, 22)

        Me.txtValOP2.Location = New System.Drawing.Point(126, 114)
        Me.txtValOP2.Size = New System.Drawing.Size(100, 22)

        Me.txtValOP1.Location = New System.Drawing.Point(126, 76)
        Me.txtValOP1.Size = New System.Drawing.Size(100, 22)

        Me.txtValOP0.Location = New System.Drawing.Point(126, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(100, 22)

        Me.lblValO4.Location = New System.Drawing.Point(0, 152)
        Me.lblValO4.Size = New System.Drawing.Size(126, 30)
        Me.lblValO4.Text = "Impedance (ohm)"

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' When shown, the save panel covers y = 80 to 202, which overlaps the rows from y = 76
        ' down to the impedance row. It stays hidden until other code makes it visible.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False

        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)

        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' This is a 1-pixel black strip running from y = 2 to 104 along the save panel's left
        ' edge.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x = 32 to 102 and Cancel spans 112 to 182, leaving a 10-pixel gap between the
        ' two buttons on the same row.
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' The tab control is added to the form last, after its whole tree of pages, panels and
        ' rows has been assembled.
        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub

End Class
