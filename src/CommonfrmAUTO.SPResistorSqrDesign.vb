' Lays out a two-tab resistor form in code: the first tab takes one resistance and shows series
' and parallel totals, and the second takes R1, a total R and R2. Both tabs follow one pattern: a
' header panel holding a 30-character multiline field, a vertical scroll bar, and a scroll panel
' carrying labels, three text boxes, Calculate/Save/Clear buttons and a hidden file-name panel
' with its own Save and Cancel. Containers receive their children before the children are
' positioned, which works because each Location is relative to whichever parent holds the control.
' The method sets only layout and text and attaches no event handlers.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Public Sub frm4SPResistorSQR_Design()
        ' The tab control opens on the first page (index 0), and its 234x188 size nearly fills the
        ' 234x191 client area set at the end.
        With TabControl1
            .Controls.Add(TabPage1)
            .Controls.Add(TabPage2)
            .SelectedIndex = 0
            .Size = New System.Drawing.Size(234, 188)
        End With


        ' The first page holds three pieces: the scroll bar, the header panel and the scrolling
        ' input panel, each positioned below relative to this page.
        With TabPage1
            .Controls.Add(VScrollBar1)
            .Controls.Add(Paneliput)
            .Controls.Add(Panelscroll1)
            .Location = New System.Drawing.Point(4, 4)
            .Size = New System.Drawing.Size(676, 162)
            .Text = "SP Res"
        End With
        ' Calculate, Save and Clear share one row at x 6, 78 and 150, each 70 px wide, which
        ' leaves 2 px gaps and ends at x 220, inside the 228-px scroll panel.
        With but_calc
            .Location = New System.Drawing.Point(6, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Calculate"
        End With
        With but_save
            .Location = New System.Drawing.Point(78, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Save"
        End With
        With but_clear
            .Location = New System.Drawing.Point(150, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Clear"
        End With
        ' These rows are set bottom-up but read top-down by Location: Resistance at y 40, series
        ' total at 78 and parallel total at 108, with 126-px labels and text boxes starting at x
        ' 130.
        With txtValues2
            .Location = New System.Drawing.Point(130, 108)
            .Size = New System.Drawing.Size(94, 22)
            .Text = ""
        End With
        With lblValues3
            .Location = New System.Drawing.Point(2, 108)
            .Size = New System.Drawing.Size(126, 22)
            .Text = "Total Parallel R (ohm)"
        End With
        With txtValues1
            .Location = New System.Drawing.Point(130, 78)
            .Size = New System.Drawing.Size(94, 22)
            .Text = ""
        End With
        With txtValues0
            .Location = New System.Drawing.Point(130, 40)
            .Size = New System.Drawing.Size(94, 22)
            .Text = ""
        End With

        ' Label1 gets text-box settings (MaxLength, Multiline, ScrollBars), so it acts as a
        ' scrollable header field capped at 30 characters rather than a plain caption, and its
        ' gray background sets it apart from the inputs.
        Label1.BackColor = Color.Gainsboro
        With Label1
            .Location = New System.Drawing.Point(0, 4)
            .MaxLength = 30
            .Multiline = True
            .ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            .Size = New System.Drawing.Size(240, 30)
            .Text = ""
        End With
        With lblValues2
            .Location = New System.Drawing.Point(2, 78)
            .Size = New System.Drawing.Size(126, 22)
            .Text = "Total Series R (ohm)"
        End With
        With lblValues1
            .Location = New System.Drawing.Point(2, 40)
            .Size = New System.Drawing.Size(126, 22)
            .Text = "Resistance (ohm)"
        End With

        ' The second page mirrors the first: scroll bar, header panel Paneloput and scroll panel
        ' Panelscroll2, at the same offsets.
        With TabPage2
            .Controls.Add(VScrollBar2)
            .Controls.Add(Paneloput)
            .Controls.Add(Panelscroll2)
            .Location = New System.Drawing.Point(4, 4)
            .Size = New System.Drawing.Size(226, 162)
            .Text = "   R2"
        End With
        ' The second tab's buttons reuse the first tab's x positions (6, 78, 150) and y 136, so
        ' both rows line up when switching tabs.
        With but_calc1
            .Location = New System.Drawing.Point(6, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Calculate"
        End With
        With but_save1
            .Location = New System.Drawing.Point(78, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Save"
        End With
        With but_clear1
            .Location = New System.Drawing.Point(150, 136)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Clear"
        End With
        ' These three text boxes set no Size and keep the control's default size, and x 122 places
        ' them just right of the 116-px labels.
        With txtValuesN2
            .Location = New System.Drawing.Point(122, 102)
            .Text = ""
        End With
        With txtValuesN1
            .Location = New System.Drawing.Point(122, 68)
            .Text = ""
        End With
        With txtValuesN0
            .Location = New System.Drawing.Point(122, 36)
            .Text = ""
        End With
        ' Label y values (38, 68, 104) sit level with or 2 px below their text boxes (36, 68,
        ' 102).
        With lblValuesN3
            .Location = New System.Drawing.Point(2, 104)
            .Size = New System.Drawing.Size(116, 20)
            .Text = "R2 (ohm)"
        End With
        With lblValuesN2
            .Location = New System.Drawing.Point(2, 68)
            .Size = New System.Drawing.Size(116, 20)
            .Text = "Total R (ohm)"
        End With
        With lblValuesN1
            .Location = New System.Drawing.Point(2, 38)
            .Size = New System.Drawing.Size(116, 20)
            .Text = "R1 (ohm)"
        End With
        ' lblTitle plays the same header role on the second tab that Label1 plays on the first,
        ' with identical settings.
        lblTitle.BackColor = Color.Gainsboro
        With lblTitle
            .Location = New System.Drawing.Point(0, 4)
            .MaxLength = 30
            .Multiline = True
            .ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            .Size = New System.Drawing.Size(240, 30)
            .Text = ""
        End With
        ' Panelscroll1 sets no Location, so it stays at the default (0, 0) of TabPage1, and it
        ' groups every input, separator and button of the first tab.
        With Panelscroll1
            .Controls.Add(Panel3)
            .Controls.Add(lblValues2)
            .Controls.Add(lblValues1)
            .Controls.Add(txtValues2)
            .Controls.Add(lblValues3)
            .Controls.Add(txtValues1)
            .Controls.Add(txtValues0)
            .Controls.Add(but_calc)
            .Controls.Add(but_save)
            .Controls.Add(but_clear)
            .Controls.Add(Panel_save)
            .Size = New System.Drawing.Size(228, 172)
        End With
        ' The file-name panel starts hidden, and when shown its 202x86 box spans x 11–213 and y
        ' 58–144 of the scroll panel, the same area as the lower rows and the buttons.
        With Panel_save
            .BackColor = Color.White
            .Controls.Add(Panel_18)
            .Controls.Add(Label_2)
            .Controls.Add(TextBox_3)
            .Controls.Add(Button_save)
            .Controls.Add(Button_cancel)
            .Location = New System.Drawing.Point(11, 58)
            .Size = New System.Drawing.Size(202, 86)
            .Visible = False
        End With
        ' A 1-px black strip at x 0 draws a left border, and its 102-px height runs past the 86-px
        ' parent, so the panel clips it.
        With Panel_18
            .BackColor = Color.Black
            .Location = New System.Drawing.Point(0, 2)
            .Size = New System.Drawing.Size(1, 102)
        End With
        With Label_2
            .Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
            .ForeColor = Color.Black
            .Location = New System.Drawing.Point(8, 6)
            .Size = New System.Drawing.Size(186, 22)
            .Text = "File Name :"
        End With
        With TextBox_3
            .Location = New System.Drawing.Point(6, 32)
            .Size = New System.Drawing.Size(188, 22)
            .Text = ""
        End With
        With Button_save
            .Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
            .Location = New System.Drawing.Point(24, 60)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Save"
        End With
        With Button_cancel
            .Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
            .Location = New System.Drawing.Point(104, 60)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Cancel"
        End With

        ' The header panel is shifted to y -4, so Label1 at y 4 inside it lands at y 0 of the
        ' page, and the 34-px height shows the 30-px field down to y 30.
        With Paneliput
            .Controls.Add(Label1)
            .Location = New System.Drawing.Point(0, -4)
            .Size = New System.Drawing.Size(240, 34)
        End With
        ' The bar at x 227 overlaps the last pixel of the 228-px scroll panel and starts at y 29,
        ' just under the header's bottom edge at 30, and Maximum 91 sets its scroll range without
        ' linking it to any panel here.
        With VScrollBar1
            .Location = New System.Drawing.Point(227, 29)
            .Maximum = 91
            .Size = New System.Drawing.Size(13, 135)
        End With
        With Panelscroll2
            .Controls.Add(Panel1)
            .Controls.Add(but_clear1)
            .Controls.Add(but_calc1)
            .Controls.Add(but_save1)
            .Controls.Add(txtValuesN2)
            .Controls.Add(txtValuesN1)
            .Controls.Add(txtValuesN0)
            .Controls.Add(lblValuesN3)
            .Controls.Add(lblValuesN2)
            .Controls.Add(lblValuesN1)
            .Controls.Add(Panelsave)
            .Size = New System.Drawing.Size(228, 174)
        End With
        With Paneloput
            .Controls.Add(lblTitle)
            .Location = New System.Drawing.Point(0, -4)
            .Size = New System.Drawing.Size(240, 34)
        End With
        With VScrollBar2
            .Location = New System.Drawing.Point(227, 29)
            .Maximum = 91
            .Size = New System.Drawing.Size(13, 135)
        End With
        ' Panel3 is a 2-px black rule at y 68, between the Resistance row (ending at 62) and the
        ' Total Series row (starting at 78).
        With Panel3
            .BackColor = Color.Black
            .Location = New System.Drawing.Point(0, 68)
            .Size = New System.Drawing.Size(228, 2)
        End With
        ' Panel1 is the second tab's rule at y 94, between Total R (ending at 88) and R2 (starting
        ' at 102).
        With Panel1
            .BackColor = Color.Black
            .Location = New System.Drawing.Point(0, 94)
            .Size = New System.Drawing.Size(228, 2)
        End With
        ' Panelsave repeats Panel_save's layout for the second tab with its own controls, so each
        ' tab keeps a separate prompt and file-name box.
        With Panelsave
            .BackColor = Color.White
            .Controls.Add(Panel18)
            .Controls.Add(Label2)
            .Controls.Add(TextBox3)
            .Controls.Add(Buttonsave)
            .Controls.Add(Buttoncancel)
            .Location = New System.Drawing.Point(11, 58)
            .Size = New System.Drawing.Size(202, 86)
            .Visible = False
        End With
        With Panel18
            .BackColor = Color.Black
            .Location = New System.Drawing.Point(0, 2)
            .Size = New System.Drawing.Size(1, 102)
        End With
        With Label2
            .Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
            .ForeColor = Color.Black
            .Location = New System.Drawing.Point(8, 6)
            .Size = New System.Drawing.Size(186, 22)
            .Text = "File Name :"
        End With
        With TextBox3
            .Location = New System.Drawing.Point(6, 32)
            .Size = New System.Drawing.Size(188, 22)
            .Text = ""
        End With
        With Buttonsave
            .Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
            .Location = New System.Drawing.Point(24, 60)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Save"
        End With
        With Buttoncancel
            .Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
            .Location = New System.Drawing.Point(104, 60)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Cancel"
        End With

        ' Only one menu item, Options, is added here, with no sub-items.
        With MainMenu1.MenuItems
            .Add(MenuItem5)
        End With
        With MenuItem5
            .Text = "Options"
        End With

        ' ClientSize 234x191 leaves 3 px below the 188-px tab control, MinimizeBox False removes
        ' the minimize button, and assigning MainMenu1 makes the Options menu appear.
        With Me
            .ClientSize = New System.Drawing.Size(234, 191)
            .Controls.Add(TabControl1)
            .Menu = MainMenu1
            .MinimizeBox = False
        End With

    End Sub
End Class
