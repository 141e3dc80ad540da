#Region "FrmMultiValues"
'this is Multiple Calcuations form
' Created:	22/Aug/07
'Purpose:	This form is used to perform differnet Multiple Calcuations..
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Collections
Imports InTheHand.AdoceNet
''' <summary>
''' Shows two tab pages: Page1 has a multiline title text box above a panel of 18 label and combo
''' box rows that a scroll bar moves up in fixed pixel steps, and Page2 has a grid filled from a
''' database table. The constructor only creates the controls; Load chooses one of three layouts
''' from the form's size and the screen's orientation, then reads every row of the table named by
''' registry.proptablename into MaterialPropertiesN objects, N being the column count, and binds
''' them to the grid in reverse order. Resize reapplies the portrait or landscape layout, but only
''' after Load has set bool_Intialize. Focusing a combo stores its number in comboindex; picking an
''' item writes that row's label and value into the title, then stores the position in index and has
''' func move all 18 combos to it.
''' </summary>
Public Class FrmMultiValues
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    Dim d_Field1, d_Field2, d_Field3 As String '//this variable is used to hold the description
    ''' <summary>
    ''' Position, kept as text, that func applies to every combo; each SelectedIndexChanged handler
    ''' writes its own combo's SelectedIndex here just before calling func, so a pick of item 4
    ''' stores "4" and func turns it back into 4 with CInt.
    ''' </summary>
    Dim index As String
    ''' <summary>
    ''' Holds 1 to 18 for whichever combo last got focus, one more than the combo's own number
    ''' (cbval0 gives 1, cbval17 gives 18), which matches the lblValues number of the label on that
    ''' combo's row; it stays 0 until a combo is focused, and cbval_selecteditem then changes
    ''' nothing.
    ''' </summary>
    Dim comboindex As Integer '//this variable is used to select combo item form datagrid
    ''' <summary>
    ''' Set only at the very end of Load, after layout and data binding, whether or not either
    ''' failed; while it is False the Resize handler returns at once, so size changes made during
    ''' construction and Load don't run a layout a second time.
    ''' </summary>
    Dim bool_Intialize As Boolean
    ''' <summary>
    ''' Orientation flags tested by the Resize handler: a layout is rerun only while its own flag is
    ''' False, and each branch there clears the other orientation's flag.
    ''' </summary>
    Dim bool_LandScape As Boolean
    Dim bool_Potrait As Boolean
    ''' <summary>
    ''' Builds the form's controls but lays none of them out; placement, sizes and parenting wait
    ''' for Load, which picks one of the three layout methods.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        TabControl1 = New Windows.Forms.TabControl
        ' Every tab page, panel, label, combo and the grid are created here after
        ' InitializeComponent, so these fresh instances are the ones the layout methods and
        ' handlers use; none has a parent until a layout method adds it.
        TabPage1 = New Windows.Forms.TabPage
        VScrollBar1 = New Windows.Forms.VScrollBar
        Paneliput = New Windows.Forms.Panel
        LblTitle1 = New TextBox
        Panelscroll1 = New Windows.Forms.Panel
        cbval2 = New ComboBox
        cbval4 = New ComboBox
        cbval5 = New ComboBox
        cbval6 = New ComboBox
        cbval3 = New ComboBox
        lblValues5 = New Label
        lblValues2 = New Label
        lblValues1 = New Label
        lblValues7 = New Label
        lblValues3 = New Label
        cbval0 = New ComboBox
        lblValues4 = New Label
        lblValues6 = New Label
        cbval1 = New ComboBox


        ' Page2 and the second group of rows, lblValues8 to lblValues18 with cbval7 to cbval17;
        ' although created next to Page2, these rows are put on Page1's scrolling panel by the
        ' layouts, like the first group.
        TabPage2 = New Windows.Forms.TabPage
        cbval11 = New ComboBox
        lblValues9 = New Label
        lblValues14 = New Label
        cbval7 = New ComboBox
        cbval9 = New ComboBox
        cbval10 = New ComboBox
        lblValues10 = New Label
        lblValues11 = New Label
        lblValues12 = New Label
        cbval12 = New ComboBox
        cbval13 = New ComboBox
        cbval8 = New ComboBox
        lblValues8 = New Label
        lblValues13 = New Label
        lblValues16 = New Label
        cbval14 = New ComboBox
        cbval16 = New ComboBox
        cbval17 = New ComboBox
        lblValues17 = New Label
        lblValues18 = New Label
        cbval15 = New ComboBox
        lblValues15 = New Label
        ' The grid is the only control the layouts place on Page2; Load fills it from the database
        ' table.
        DataGrid1 = New DataGrid
        ' Runs after every control exists and before the size below is captured, so the minimum
        ' and maximum sizes take whatever size the form has at this point.
        FitScreen(Me)
        ' The device keeps a form at full screen, so the ClientSize the layouts set (240x295 in
        ' portrait) leaves it at the size the Load, Resize and scroll checks look for.
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
    End Sub
#End Region
    ''' <summary>
    ''' Moves all 18 combos to the position held in index so every combo shows the same row's entry.
    ''' One Try covers all the assignments: the first combo that can't take the position (for
    ''' example index 5 when it holds 3 items) throws, and that combo and every combo after it in
    ''' this list keep their old selection, with no error shown. A value of -1 clears each selection
    ''' it reaches.
    ''' </summary>
    Public Sub func()
        Try
            ' Each assignment that changes a combo raises that combo's SelectedIndexChanged, whose
            ' handler stores the same position in index and calls func again; every nested call
            ' writes the same value, so the combos still end on one position, and the title keeps
            ' following the focused combo because comboindex is unchanged.
            cbval0.SelectedIndex = CInt(index)
            cbval1.SelectedIndex = CInt(index)
            cbval2.SelectedIndex = CInt(index)
            cbval3.SelectedIndex = CInt(index)
            cbval4.SelectedIndex = CInt(index)
            cbval5.SelectedIndex = CInt(index)
            cbval6.SelectedIndex = CInt(index)
            cbval7.SelectedIndex = CInt(index)
            cbval8.SelectedIndex = CInt(index)
            cbval9.SelectedIndex = CInt(index)
            cbval10.SelectedIndex = CInt(index)
            cbval11.SelectedIndex = CInt(index)
            cbval12.SelectedIndex = CInt(index)
            cbval13.SelectedIndex = CInt(index)
            cbval14.SelectedIndex = CInt(index)
            cbval15.SelectedIndex = CInt(index)
            cbval16.SelectedIndex = CInt(index)
            cbval17.SelectedIndex = CInt(index)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Handles Closing with an empty body, so e.Cancel keeps its default and this handler never
    ''' stops the form from closing.
    ''' </summary>
    Private Sub FrmMultiValues_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
    ''' <summary>
    ''' Chooses between the portrait and landscape layouts from the screen's own bounds, not from
    ''' the form's size; Load calls it only for the three form sizes it files as Device_Type 1, and
    ''' Resize makes the same choice inline with its orientation flags. Any exception from a layout
    ''' is swallowed, leaving whatever part of it had already run.
    ''' </summary>
    Public Sub Loadcontrols()
        Try
            ' Example: a 320 by 240 screen is wider than tall and gets LandScape; a 240 by 320
            ' screen gets Potraitnew.
            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then 'load landscape
                Me.LandScape()
            Else 'load portrait
                'Width lessthen height portrait
                If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                    Me.Potraitnew()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Portrait layout for a 240-wide form: both tab pages go into TabControl1, Page1 gets the
    ''' scroll bar, the title strip and the row panel, Page2 gets the grid, and finally the tab
    ''' control is added to the form. Rows form two columns, labels at x 2 and combos at x 140, one
    ''' row every 32 pixels. Resize calls it again when the screen turns taller than wide and
    ''' bool_Potrait is False.
    ''' </summary>
    Public Sub Potraitnew()
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)

        ' Opens on Page1, the rows, each time the layout is applied.
        Me.TabControl1.SelectedIndex = 0
        ' Tab control 240 by 294 with each page 232 by 268 inside it; the client area is set to
        ' 240 by 295 at the end to hold it.
        Me.TabControl1.Size = New System.Drawing.Size(240, 294)

        Me.TabPage1.Controls.Add(VScrollBar1)
        ' Paneliput is added before Panelscroll1, so in the page's z-order the title strip lies
        ' above the row panel and rows scrolled upward pass underneath it instead of over it.
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 268)

        Me.TabPage1.Text = "Page1"


        ' The bar begins at y 32, just below the 32-pixel title strip, and at x 227, one pixel
        ' right of the combo column's edge at 226; VScrollBar1_ValueChanged turns its value into a
        ' panel offset.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 32)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 240)

        Me.Paneliput.Controls.Add(Me.LblTitle1)
        ' Placing the strip at y -2 and the text box at y 2 inside it puts the text box top at
        ' page y 0, so its 32-pixel height ends at y 32, where the scroll bar begins.
        Me.Paneliput.Location = New System.Drawing.Point(0, -2)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.LblTitle1.BackColor = System.Drawing.Color.Gainsboro
        Me.LblTitle1.Location = New System.Drawing.Point(0, 2)
        ' LblTitle1 is a TextBox set to multiline with a vertical bar, so a long "label = value"
        ' line from cbval_selecteditem can be scrolled within the 32-pixel strip.
        Me.LblTitle1.Multiline = True
        Me.LblTitle1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LblTitle1.Size = New System.Drawing.Size(240, 32)
        ' Each layout call empties the title, so a switch of orientation clears the last "label =
        ' value" text.
        Me.LblTitle1.Text = ""

        ' The add order doesn't set the visual order: every row's place comes from the Location
        ' values below, and the panel's Location is not set here, so its Top is moved only by the
        ' scroll bar handler.
        Me.Panelscroll1.Controls.Add(lblValues16)
        Me.Panelscroll1.Controls.Add(cbval14)
        Me.Panelscroll1.Controls.Add(cbval16)
        Me.Panelscroll1.Controls.Add(cbval17)
        Me.Panelscroll1.Controls.Add(lblValues17)
        Me.Panelscroll1.Controls.Add(lblValues18)
        Me.Panelscroll1.Controls.Add(cbval15)
        Me.Panelscroll1.Controls.Add(lblValues15)
        Me.Panelscroll1.Controls.Add(cbval11)
        Me.Panelscroll1.Controls.Add(lblValues9)
        Me.Panelscroll1.Controls.Add(lblValues14)
        Me.Panelscroll1.Controls.Add(cbval7)
        Me.Panelscroll1.Controls.Add(cbval9)
        Me.Panelscroll1.Controls.Add(cbval10)
        Me.Panelscroll1.Controls.Add(lblValues10)
        Me.Panelscroll1.Controls.Add(lblValues11)
        Me.Panelscroll1.Controls.Add(lblValues12)
        Me.Panelscroll1.Controls.Add(cbval12)
        Me.Panelscroll1.Controls.Add(cbval13)
        Me.Panelscroll1.Controls.Add(cbval8)
        Me.Panelscroll1.Controls.Add(lblValues8)
        Me.Panelscroll1.Controls.Add(lblValues13)
        Me.Panelscroll1.Controls.Add(cbval2)
        Me.Panelscroll1.Controls.Add(cbval4)
        Me.Panelscroll1.Controls.Add(cbval5)
        Me.Panelscroll1.Controls.Add(cbval6)
        Me.Panelscroll1.Controls.Add(cbval3)
        Me.Panelscroll1.Controls.Add(lblValues5)
        Me.Panelscroll1.Controls.Add(lblValues2)
        Me.Panelscroll1.Controls.Add(lblValues1)
        Me.Panelscroll1.Controls.Add(lblValues7)
        Me.Panelscroll1.Controls.Add(lblValues3)
        Me.Panelscroll1.Controls.Add(cbval0)
        Me.Panelscroll1.Controls.Add(lblValues4)
        Me.Panelscroll1.Controls.Add(lblValues6)
        Me.Panelscroll1.Controls.Add(cbval1)
        ' The panel is 620 high so the last row, starting at y 580 with 30-pixel labels, ends at
        ' 610 inside it; only the top part shows through the page until the scroll bar lifts it.
        Me.Panelscroll1.Size = New System.Drawing.Size(232, 620)

        Me.lblValues16.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label n sits at y 36 + 32 × (n − 1), so lblValues16 is at 36 + 32 × 15 = 516; labels are
        ' 138 wide at x 2 and combos 86 wide at x 140, ending at 226.
        Me.lblValues16.Location = New System.Drawing.Point(2, 516)
        Me.lblValues16.Size = New System.Drawing.Size(138, 30)

        ' Combos are numbered one lower than their labels: cbval14 belongs on lblValues15's row,
        ' the same pairing cbval_selecteditem uses when it writes the title.
        Me.cbval14.Location = New System.Drawing.Point(140, 486)
        Me.cbval14.Size = New System.Drawing.Size(86, 22)
        Me.cbval16.Location = New System.Drawing.Point(140, 550)
        Me.cbval16.Size = New System.Drawing.Size(86, 22)
        Me.cbval17.Location = New System.Drawing.Point(140, 582)
        Me.cbval17.Size = New System.Drawing.Size(86, 22)
        Me.lblValues17.Location = New System.Drawing.Point(2, 548)
        Me.lblValues17.Size = New System.Drawing.Size(138, 30)
        Me.lblValues18.Location = New System.Drawing.Point(2, 580)
        Me.lblValues18.Size = New System.Drawing.Size(138, 30)
        Me.cbval15.Location = New System.Drawing.Point(140, 518)
        Me.cbval15.Size = New System.Drawing.Size(86, 22)
        Me.lblValues15.Location = New System.Drawing.Point(2, 484)
        Me.lblValues15.Size = New System.Drawing.Size(138, 30)

        Me.cbval11.Location = New System.Drawing.Point(140, 388)
        Me.cbval11.Size = New System.Drawing.Size(86, 22)

        Me.lblValues9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValues9.Location = New System.Drawing.Point(2, 292)
        Me.lblValues9.Size = New System.Drawing.Size(138, 30)

        Me.lblValues14.Location = New System.Drawing.Point(2, 452)
        Me.lblValues14.Size = New System.Drawing.Size(138, 30)
        Me.cbval7.Location = New System.Drawing.Point(140, 260)
        Me.cbval7.Size = New System.Drawing.Size(86, 22)
        Me.cbval9.Location = New System.Drawing.Point(140, 324)
        Me.cbval9.Size = New System.Drawing.Size(86, 22)
        Me.cbval10.Location = New System.Drawing.Point(140, 356)
        Me.cbval10.Size = New System.Drawing.Size(86, 22)
        Me.lblValues10.Location = New System.Drawing.Point(2, 324)
        Me.lblValues10.Size = New System.Drawing.Size(138, 30)
        Me.lblValues11.Location = New System.Drawing.Point(2, 356)
        Me.lblValues11.Size = New System.Drawing.Size(138, 30)
        Me.lblValues12.Location = New System.Drawing.Point(2, 388)
        Me.lblValues12.Size = New System.Drawing.Size(138, 30)
        Me.cbval12.Location = New System.Drawing.Point(140, 420)
        Me.cbval12.Size = New System.Drawing.Size(86, 22)
        Me.cbval13.Location = New System.Drawing.Point(140, 452)
        Me.cbval13.Size = New System.Drawing.Size(86, 22)
        Me.cbval8.Location = New System.Drawing.Point(140, 292)
        Me.cbval8.Size = New System.Drawing.Size(86, 22)
        Me.lblValues8.Location = New System.Drawing.Point(2, 260)
        Me.lblValues8.Size = New System.Drawing.Size(138, 30)
        Me.lblValues13.Location = New System.Drawing.Point(2, 420)
        Me.lblValues13.Size = New System.Drawing.Size(138, 30)
        Me.cbval2.Location = New System.Drawing.Point(140, 100)
        Me.cbval2.Size = New System.Drawing.Size(86, 22)
        Me.cbval4.Location = New System.Drawing.Point(140, 164)
        Me.cbval4.Size = New System.Drawing.Size(86, 22)
        Me.cbval5.Location = New System.Drawing.Point(140, 196)
        Me.cbval5.Size = New System.Drawing.Size(86, 22)
        Me.cbval6.Location = New System.Drawing.Point(140, 228)
        Me.cbval6.Size = New System.Drawing.Size(86, 22)
        Me.cbval3.Location = New System.Drawing.Point(140, 132)
        Me.cbval3.Size = New System.Drawing.Size(86, 22)
        Me.lblValues5.Location = New System.Drawing.Point(2, 164)
        Me.lblValues5.Size = New System.Drawing.Size(138, 30)
        Me.lblValues2.Location = New System.Drawing.Point(2, 68)
        Me.lblValues2.Size = New System.Drawing.Size(138, 30)
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(138, 30)
        Me.lblValues7.Location = New System.Drawing.Point(2, 228)
        Me.lblValues7.Size = New System.Drawing.Size(138, 30)
        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(138, 30)
        Me.cbval0.Location = New System.Drawing.Point(140, 36)
        Me.cbval0.Size = New System.Drawing.Size(86, 22)
        Me.lblValues4.Location = New System.Drawing.Point(2, 132)
        Me.lblValues4.Size = New System.Drawing.Size(138, 30)
        Me.lblValues6.Location = New System.Drawing.Point(2, 196)
        Me.lblValues6.Size = New System.Drawing.Size(138, 30)
        Me.cbval1.Location = New System.Drawing.Point(140, 68)
        Me.cbval1.Size = New System.Drawing.Size(86, 22)

        ' Page2 holds only the grid; the data is bound in Load after this layout has run.
        Me.TabPage2.Controls.Add(Me.DataGrid1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 268)
        Me.TabPage2.Text = "Page2"
        ' At x -22 with width 264 the grid spans page x -22 to 242, so 22 pixels at its left and
        ' 10 at its right fall outside the 232-wide page.
        Me.DataGrid1.Location = New System.Drawing.Point(-22, 0)
        Me.DataGrid1.Size = New System.Drawing.Size(264, 268)
        Me.DataGrid1.Text = "DataGrid1"

        ' The client area is set near the end, after the tab control size; this size change can
        ' raise Resize, which the bool_Intialize check ignores while Load is still running.
        Me.ClientSize = New System.Drawing.Size(240, 295)
        Me.Controls.Add(Me.TabControl1)

        ' Each layout hides the minimize box.
        MinimizeBox = False

    End Sub
    ''' <summary>
    ''' Landscape layout for a 320-wide form, built in the same steps as Potraitnew but with wider
    ''' columns and a shorter page: labels 180 wide at x 2 and combos 120 wide at x 186. Resize
    ''' calls it when the screen turns wider than tall and bool_LandScape is False.
    ''' </summary>
    Public Sub LandScape()

        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)

        Me.TabControl1.SelectedIndex = 0
        ' Tab control 314 by 213 with pages 306 by 187, leaving about 150 pixels of page under the
        ' title strip, room for four or five 32-pixel rows at once.
        Me.TabControl1.Size = New System.Drawing.Size(314, 213)


        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 187)

        Me.TabPage1.Text = "Page1"


        ' The bar sits at x 307 and y 33 with height 158; for the 320-wide form sizes
        ' VScrollBar1_ValueChanged lifts the panel 6 pixels per step of its value.
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 33)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 158)

        ' Neither Paneliput's nor LblTitle1's Location is set in this layout, so both keep the
        ' position they already have: the default origin on a first landscape load, or the
        ' portrait values (y -2 and y 2) after a switch from portrait.
        Me.Paneliput.Controls.Add(Me.LblTitle1)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        Me.LblTitle1.BackColor = System.Drawing.Color.Gainsboro
        Me.LblTitle1.Multiline = True
        Me.LblTitle1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LblTitle1.Size = New System.Drawing.Size(320, 34)
        Me.LblTitle1.Text = ""

        Me.Panelscroll1.Controls.Add(lblValues16)
        Me.Panelscroll1.Controls.Add(cbval14)
        Me.Panelscroll1.Controls.Add(cbval16)
        Me.Panelscroll1.Controls.Add(cbval17)
        Me.Panelscroll1.Controls.Add(lblValues17)
        Me.Panelscroll1.Controls.Add(lblValues18)
        Me.Panelscroll1.Controls.Add(cbval15)
        Me.Panelscroll1.Controls.Add(lblValues15)
        Me.Panelscroll1.Controls.Add(cbval11)
        Me.Panelscroll1.Controls.Add(lblValues9)
        Me.Panelscroll1.Controls.Add(lblValues14)
        Me.Panelscroll1.Controls.Add(cbval7)
        Me.Panelscroll1.Controls.Add(cbval9)
        Me.Panelscroll1.Controls.Add(cbval10)
        Me.Panelscroll1.Controls.Add(lblValues10)
        Me.Panelscroll1.Controls.Add(lblValues11)
        Me.Panelscroll1.Controls.Add(lblValues12)
        Me.Panelscroll1.Controls.Add(cbval12)
        Me.Panelscroll1.Controls.Add(cbval13)
        Me.Panelscroll1.Controls.Add(cbval8)
        Me.Panelscroll1.Controls.Add(lblValues8)
        Me.Panelscroll1.Controls.Add(lblValues13)
        Me.Panelscroll1.Controls.Add(cbval2)
        Me.Panelscroll1.Controls.Add(cbval4)
        Me.Panelscroll1.Controls.Add(cbval5)
        Me.Panelscroll1.Controls.Add(cbval6)
        Me.Panelscroll1.Controls.Add(cbval3)
        Me.Panelscroll1.Controls.Add(lblValues5)
        Me.Panelscroll1.Controls.Add(lblValues2)
        Me.Panelscroll1.Controls.Add(lblValues1)
        Me.Panelscroll1.Controls.Add(lblValues7)
        Me.Panelscroll1.Controls.Add(lblValues3)
        Me.Panelscroll1.Controls.Add(cbval0)
        Me.Panelscroll1.Controls.Add(lblValues4)
        Me.Panelscroll1.Controls.Add(lblValues6)
        Me.Panelscroll1.Controls.Add(cbval1)
        ' Panel width 312 covers the combo column, which ends at 186 + 120 = 306.
        Me.Panelscroll1.Size = New System.Drawing.Size(312, 620)
        Me.lblValues16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValues16.Location = New System.Drawing.Point(2, 516)
        ' Each row keeps the portrait y values except cbval1 and cbval2, placed at 66 and 98
        ' rather than 68 and 100.
        Me.lblValues16.Size = New System.Drawing.Size(180, 30)

        Me.cbval14.Location = New System.Drawing.Point(186, 486)
        Me.cbval14.Size = New System.Drawing.Size(120, 22)
        Me.cbval16.Location = New System.Drawing.Point(186, 550)
        Me.cbval16.Size = New System.Drawing.Size(120, 22)
        Me.cbval17.Location = New System.Drawing.Point(186, 582)
        Me.cbval17.Size = New System.Drawing.Size(120, 22)
        Me.lblValues17.Location = New System.Drawing.Point(2, 548)
        Me.lblValues17.Size = New System.Drawing.Size(180, 30)
        Me.lblValues18.Location = New System.Drawing.Point(2, 580)
        Me.lblValues18.Size = New System.Drawing.Size(180, 30)
        Me.cbval15.Location = New System.Drawing.Point(186, 518)
        Me.cbval15.Size = New System.Drawing.Size(120, 22)
        Me.lblValues15.Location = New System.Drawing.Point(2, 484)
        Me.lblValues15.Size = New System.Drawing.Size(180, 30)

        Me.cbval11.Location = New System.Drawing.Point(186, 388)
        Me.cbval11.Size = New System.Drawing.Size(120, 22)

        Me.lblValues9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValues9.Location = New System.Drawing.Point(2, 292)
        Me.lblValues9.Size = New System.Drawing.Size(180, 30)

        Me.lblValues14.Location = New System.Drawing.Point(2, 452)
        Me.lblValues14.Size = New System.Drawing.Size(180, 30)
        Me.cbval7.Location = New System.Drawing.Point(186, 260)
        Me.cbval7.Size = New System.Drawing.Size(120, 22)
        Me.cbval9.Location = New System.Drawing.Point(186, 324)
        Me.cbval9.Size = New System.Drawing.Size(120, 22)
        Me.cbval10.Location = New System.Drawing.Point(186, 356)
        Me.cbval10.Size = New System.Drawing.Size(120, 22)
        Me.lblValues10.Location = New System.Drawing.Point(2, 324)
        Me.lblValues10.Size = New System.Drawing.Size(180, 30)
        Me.lblValues11.Location = New System.Drawing.Point(2, 356)
        Me.lblValues11.Size = New System.Drawing.Size(180, 30)
        Me.lblValues12.Location = New System.Drawing.Point(2, 388)
        Me.lblValues12.Size = New System.Drawing.Size(180, 30)
        Me.cbval12.Location = New System.Drawing.Point(186, 420)
        Me.cbval12.Size = New System.Drawing.Size(120, 22)
        Me.cbval13.Location = New System.Drawing.Point(186, 452)
        Me.cbval13.Size = New System.Drawing.Size(120, 22)
        Me.cbval8.Location = New System.Drawing.Point(186, 292)
        Me.cbval8.Size = New System.Drawing.Size(120, 22)
        Me.lblValues8.Location = New System.Drawing.Point(2, 260)
        Me.lblValues8.Size = New System.Drawing.Size(180, 30)
        Me.lblValues13.Location = New System.Drawing.Point(2, 420)
        Me.lblValues13.Size = New System.Drawing.Size(180, 30)
        Me.cbval2.Location = New System.Drawing.Point(186, 98)
        Me.cbval2.Size = New System.Drawing.Size(120, 22)
        Me.cbval4.Location = New System.Drawing.Point(186, 164)
        Me.cbval4.Size = New System.Drawing.Size(120, 22)
        Me.cbval5.Location = New System.Drawing.Point(186, 196)
        Me.cbval5.Size = New System.Drawing.Size(120, 22)
        Me.cbval6.Location = New System.Drawing.Point(186, 228)
        Me.cbval6.Size = New System.Drawing.Size(120, 22)
        Me.cbval3.Location = New System.Drawing.Point(186, 132)
        Me.cbval3.Size = New System.Drawing.Size(120, 22)
        Me.lblValues5.Location = New System.Drawing.Point(2, 164)
        Me.lblValues5.Size = New System.Drawing.Size(180, 30)
        Me.lblValues2.Location = New System.Drawing.Point(2, 68)
        Me.lblValues2.Size = New System.Drawing.Size(180, 30)
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(180, 30)
        Me.lblValues7.Location = New System.Drawing.Point(2, 228)
        Me.lblValues7.Size = New System.Drawing.Size(180, 30)
        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(180, 30)
        Me.cbval0.Location = New System.Drawing.Point(186, 36)
        Me.cbval0.Size = New System.Drawing.Size(120, 22)
        Me.lblValues4.Location = New System.Drawing.Point(2, 132)
        Me.lblValues4.Size = New System.Drawing.Size(180, 30)
        Me.lblValues6.Location = New System.Drawing.Point(2, 196)
        Me.lblValues6.Size = New System.Drawing.Size(180, 30)
        Me.cbval1.Location = New System.Drawing.Point(186, 66)
        Me.cbval1.Size = New System.Drawing.Size(120, 22)

        ' Grid on Page2 as in portrait, sized for the wider, shorter page.
        Me.TabPage2.Controls.Add(Me.DataGrid1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 187)
        Me.TabPage2.Text = "Page2"
        ' At x -22 with width 342 the grid spans page x -22 to 320, past both edges of the
        ' 306-wide page.
        Me.DataGrid1.Location = New System.Drawing.Point(-22, 0)
        Me.DataGrid1.Size = New System.Drawing.Size(342, 200)

        Me.DataGrid1.Text = "DataGrid1"

        ' Client area 314 by 189; as in portrait, this size change can raise Resize, which is
        ' ignored until Load has finished.
        Me.ClientSize = New System.Drawing.Size(314, 189)
        Me.Controls.Add(Me.TabControl1)

        MinimizeBox = False

    End Sub
    ''' <summary>
    ''' Layout that Load picks for the near-square form sizes it files as Device_Type 2: the
    ''' portrait column geometry (labels 138 wide at x 2, combos 86 wide at x 140) on a shorter 226
    ''' by 186 page. Unlike the other two layouts it isn't chosen by screen orientation, and Resize
    ''' doesn't call it.
    ''' </summary>
    Public Sub Loadcontrols_Square()

        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)

        Me.TabControl1.SelectedIndex = 0
        ' Tab control 234 by 212 with pages 226 by 186, matched at the end by a 234 by 215 client
        ' area.
        Me.TabControl1.Size = New System.Drawing.Size(234, 212)

        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 186)

        Me.TabPage1.Text = "Page1"


        ' The bar starts at y 31 and x 227, one pixel right of the combos, which end at 226 as in
        ' portrait.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 31)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 159)

        Me.Paneliput.Controls.Add(Me.LblTitle1)
        ' Same title strip placement as portrait: strip at y -2 and text box at y 2, so the text
        ' box covers page y 0 to 32.
        Me.Paneliput.Location = New System.Drawing.Point(0, -2)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.LblTitle1.BackColor = System.Drawing.Color.Gainsboro
        Me.LblTitle1.Location = New System.Drawing.Point(0, 2)
        Me.LblTitle1.Multiline = True
        Me.LblTitle1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LblTitle1.Size = New System.Drawing.Size(240, 32)
        Me.LblTitle1.Text = ""

        Me.Panelscroll1.Controls.Add(lblValues16)
        Me.Panelscroll1.Controls.Add(cbval14)
        Me.Panelscroll1.Controls.Add(cbval16)
        Me.Panelscroll1.Controls.Add(cbval17)
        Me.Panelscroll1.Controls.Add(lblValues17)
        Me.Panelscroll1.Controls.Add(lblValues18)
        Me.Panelscroll1.Controls.Add(cbval15)
        Me.Panelscroll1.Controls.Add(lblValues15)
        Me.Panelscroll1.Controls.Add(cbval11)
        Me.Panelscroll1.Controls.Add(lblValues9)
        Me.Panelscroll1.Controls.Add(lblValues14)
        Me.Panelscroll1.Controls.Add(cbval7)
        Me.Panelscroll1.Controls.Add(cbval9)
        Me.Panelscroll1.Controls.Add(cbval10)
        Me.Panelscroll1.Controls.Add(lblValues10)
        Me.Panelscroll1.Controls.Add(lblValues11)
        Me.Panelscroll1.Controls.Add(lblValues12)
        Me.Panelscroll1.Controls.Add(cbval12)
        Me.Panelscroll1.Controls.Add(cbval13)
        Me.Panelscroll1.Controls.Add(cbval8)
        Me.Panelscroll1.Controls.Add(lblValues8)
        Me.Panelscroll1.Controls.Add(lblValues13)
        Me.Panelscroll1.Controls.Add(cbval2)
        Me.Panelscroll1.Controls.Add(cbval4)
        Me.Panelscroll1.Controls.Add(cbval5)
        Me.Panelscroll1.Controls.Add(cbval6)
        Me.Panelscroll1.Controls.Add(cbval3)
        Me.Panelscroll1.Controls.Add(lblValues5)
        Me.Panelscroll1.Controls.Add(lblValues2)
        Me.Panelscroll1.Controls.Add(lblValues1)
        Me.Panelscroll1.Controls.Add(lblValues7)
        Me.Panelscroll1.Controls.Add(lblValues3)
        Me.Panelscroll1.Controls.Add(cbval0)
        Me.Panelscroll1.Controls.Add(lblValues4)
        Me.Panelscroll1.Controls.Add(lblValues6)
        Me.Panelscroll1.Controls.Add(cbval1)
        ' Panel 228 wide, just wider than the 226-wide page; rows keep the portrait y values, so
        ' the last one still ends at 610 inside the 620-high panel.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 620)

        Me.lblValues16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValues16.Location = New System.Drawing.Point(2, 516)
        Me.lblValues16.Size = New System.Drawing.Size(138, 30)

        Me.cbval14.Location = New System.Drawing.Point(140, 486)
        Me.cbval14.Size = New System.Drawing.Size(86, 22)
        Me.cbval16.Location = New System.Drawing.Point(140, 550)
        Me.cbval16.Size = New System.Drawing.Size(86, 22)
        Me.cbval17.Location = New System.Drawing.Point(140, 582)
        Me.cbval17.Size = New System.Drawing.Size(86, 22)
        Me.lblValues17.Location = New System.Drawing.Point(2, 548)
        Me.lblValues17.Size = New System.Drawing.Size(138, 30)
        Me.lblValues18.Location = New System.Drawing.Point(2, 580)
        Me.lblValues18.Size = New System.Drawing.Size(138, 30)
        Me.cbval15.Location = New System.Drawing.Point(140, 518)
        Me.cbval15.Size = New System.Drawing.Size(86, 22)
        Me.lblValues15.Location = New System.Drawing.Point(2, 484)
        Me.lblValues15.Size = New System.Drawing.Size(138, 30)

        Me.cbval11.Location = New System.Drawing.Point(140, 388)
        Me.cbval11.Size = New System.Drawing.Size(86, 22)

        Me.lblValues9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValues9.Location = New System.Drawing.Point(2, 292)
        Me.lblValues9.Size = New System.Drawing.Size(138, 30)

        Me.lblValues14.Location = New System.Drawing.Point(2, 452)
        Me.lblValues14.Size = New System.Drawing.Size(138, 30)
        Me.cbval7.Location = New System.Drawing.Point(140, 260)
        Me.cbval7.Size = New System.Drawing.Size(86, 22)
        Me.cbval9.Location = New System.Drawing.Point(140, 324)
        Me.cbval9.Size = New System.Drawing.Size(86, 22)
        Me.cbval10.Location = New System.Drawing.Point(140, 356)
        Me.cbval10.Size = New System.Drawing.Size(86, 22)
        Me.lblValues10.Location = New System.Drawing.Point(2, 324)
        Me.lblValues10.Size = New System.Drawing.Size(138, 30)
        Me.lblValues11.Location = New System.Drawing.Point(2, 356)
        Me.lblValues11.Size = New System.Drawing.Size(138, 30)
        Me.lblValues12.Location = New System.Drawing.Point(2, 388)
        Me.lblValues12.Size = New System.Drawing.Size(138, 30)
        Me.cbval12.Location = New System.Drawing.Point(140, 420)
        Me.cbval12.Size = New System.Drawing.Size(86, 22)
        Me.cbval13.Location = New System.Drawing.Point(140, 452)
        Me.cbval13.Size = New System.Drawing.Size(86, 22)
        Me.cbval8.Location = New System.Drawing.Point(140, 292)
        Me.cbval8.Size = New System.Drawing.Size(86, 22)
        Me.lblValues8.Location = New System.Drawing.Point(2, 260)
        Me.lblValues8.Size = New System.Drawing.Size(138, 30)
        Me.lblValues13.Location = New System.Drawing.Point(2, 420)
        Me.lblValues13.Size = New System.Drawing.Size(138, 30)
        Me.cbval2.Location = New System.Drawing.Point(140, 100)
        Me.cbval2.Size = New System.Drawing.Size(86, 22)
        Me.cbval4.Location = New System.Drawing.Point(140, 164)
        Me.cbval4.Size = New System.Drawing.Size(86, 22)
        Me.cbval5.Location = New System.Drawing.Point(140, 196)
        Me.cbval5.Size = New System.Drawing.Size(86, 22)
        Me.cbval6.Location = New System.Drawing.Point(140, 228)
        Me.cbval6.Size = New System.Drawing.Size(86, 22)
        Me.cbval3.Location = New System.Drawing.Point(140, 132)
        Me.cbval3.Size = New System.Drawing.Size(86, 22)
        Me.lblValues5.Location = New System.Drawing.Point(2, 164)
        Me.lblValues5.Size = New System.Drawing.Size(138, 30)
        Me.lblValues2.Location = New System.Drawing.Point(2, 68)
        Me.lblValues2.Size = New System.Drawing.Size(138, 30)
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(138, 30)
        Me.lblValues7.Location = New System.Drawing.Point(2, 228)
        Me.lblValues7.Size = New System.Drawing.Size(138, 30)
        Me.lblValues3.Location = New System.Drawing.Point(2, 100)
        Me.lblValues3.Size = New System.Drawing.Size(138, 30)
        Me.cbval0.Location = New System.Drawing.Point(140, 36)
        Me.cbval0.Size = New System.Drawing.Size(86, 22)
        Me.lblValues4.Location = New System.Drawing.Point(2, 132)
        Me.lblValues4.Size = New System.Drawing.Size(138, 30)
        Me.lblValues6.Location = New System.Drawing.Point(2, 196)
        Me.lblValues6.Size = New System.Drawing.Size(138, 30)
        Me.cbval1.Location = New System.Drawing.Point(140, 68)
        Me.cbval1.Size = New System.Drawing.Size(86, 22)

        Me.TabPage2.Controls.Add(Me.DataGrid1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(226, 186)
        Me.TabPage2.Text = "Page2"
        Me.DataGrid1.Location = New System.Drawing.Point(-22, 0)
        ' Grid from page x -22 to 242 and 186 high, the page's full height.
        Me.DataGrid1.Size = New System.Drawing.Size(264, 186)
        Me.DataGrid1.Text = "DataGrid1"

        ' Last size change of this layout; like the others it can raise Resize, which
        ' bool_Intialize still blocks because Load hasn't finished.
        Me.ClientSize = New System.Drawing.Size(234, 215)
        Me.Controls.Add(Me.TabControl1)

        MinimizeBox = False

    End Sub
    ''' <summary>
    ''' Lays the form out from its current size, then loads the table into the grid. Two Try blocks
    ''' keep the steps apart: a layout error is swallowed silently and the data load still runs,
    ''' while a data error is shown in a message box. bool_Intialize is set only after both, so
    ''' Resize acts from then on.
    ''' </summary>
    Private Sub FrmMultiValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form width 240 and height 294
        Try
            'Form width 240 and height 188 landscape
            If (Me.Height = 294 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Or (Me.Height = 214 And Me.Width = 320) Then
                Me.WindowState = FormWindowState.Normal
                ' Device_Type, read again by Resize for its type-3 branch, is set to 1 for the 240
                ' by 294 form and the two 320-wide sizes; Loadcontrols then picks portrait or
                ' landscape from the screen's bounds.
                Device_Type = 1 'ppc240x320
                'set Controls
                Loadcontrols()
                'Form width 240 and height 240
            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then
                'This is required to set the Window state to normal during Resize Event. This is a WORK AROUND.
                Me.WindowState = FormWindowState.Normal
                ' Type 2 covers 240 by 240 and the 240-by-188 and 240-by-214 sizes in either
                ' orientation, and always gets the square layout; a form of any other size matches
                ' neither branch, so no layout runs and Device_Type keeps its previous value.
                Device_Type = 2 'PPC320x320
                'set Controls
                Loadcontrols_Square()
            End If
        Catch
        End Try
        ' Reads the whole table into a list of row objects and binds it to the grid; each field is
        ' copied into a string before the recordset closes.
        Try

            DataGrid1.Visible = True
            rec1 = New Recordset
            ' Opens every column of the table named by registry.proptablename on the connection
            ' con; the column count then decides which row class is built.
            rec1.Open("select  * from " & registry.proptablename, con)
            ' strin(18) gives 19 slots, 0 to 18; one row uses slots 0 to Count - 1, and the same
            ' array is reused for every row, each row overwriting those slots before its object is
            ' built.
            Dim strin(18) As String
            ' Count holds the field count as text and each block compares CDbl(Count) with a
            ' number from 1 to 18, so a count in that range matches one block; with 0 columns or
            ' more than 18, no block runs and the grid is bound to an empty list.
            Dim Count As String = rec1.Fields.Count
            Dim c As Integer
            Dim arrList As New ArrayList
            ' One column: only field 0 is read per row, without the inner loop the other blocks
            ' use.
            If CDbl(Count) = 1 Then
                Do While Not rec1.EOF

                    ' A database null becomes an empty string, so the row object gets a string for
                    ' each column.
                    If IsDBNull(rec1.Fields(0).Value) = True Then
                        strin(0) = ""
                    Else
                        strin(0) = CStr(rec1.Fields(0).Value)
                    End If
                    ' Each row becomes a MaterialProperties1 object holding one string; the grid
                    ' shows these objects.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties1(strin(0)))

                    rec1.MoveNext()
                Loop

            End If

            ' From two columns up each block repeats one pattern: copy fields 0 to Count - 1 into
            ' strin, nulls as empty strings, then pass them in order to the MaterialPropertiesN
            ' constructor whose N equals the column count.
            If CDbl(Count) = 2 Then
                Do While Not rec1.EOF
                    ' For Count 2, c runs 0 and 1, filling strin(0) and strin(1) before the object
                    ' is built.
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Arguments keep column order, so the table's first column is always the
                    ' constructor's first argument.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties2(strin(0), strin(1)))

                    rec1.MoveNext()
                Loop
            End If

            If CDbl(Count) = 3 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Three columns: strin(0) to strin(2), in column order, go to
                    ' MaterialProperties3.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties3(strin(0), strin(1), strin(2)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 4 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties4(strin(0), strin(1), strin(2), strin(3)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 5 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties5(strin(0), strin(1), strin(2), strin(3), strin(4)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 6 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Six columns: strin(0) to strin(5) go to MaterialProperties6 in column order.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties6(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 7 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties7(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 8 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties8(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 9 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties9(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 10 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Ten columns: strin(0) to strin(9) go to MaterialProperties10.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties10(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 11 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties11(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 12 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties12(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 13 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties13(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 14 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties14(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12), strin(13)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 15 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Fifteen columns: strin(0) to strin(14) go to MaterialProperties15.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties15(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12), strin(13), strin(14)))

                    rec1.MoveNext()

                Loop
            End If
            If CDbl(Count) = 16 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties16(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12), strin(13), strin(14), strin(15)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 17 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties17(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12), strin(13), strin(14), strin(15), strin(16)))

                    rec1.MoveNext()

                Loop

            End If
            If CDbl(Count) = 18 Then
                Do While Not rec1.EOF
                    For c = 0 To CDbl(Count) - 1
                        If IsDBNull(rec1.Fields(c).Value) = True Then
                            strin(c) = ""
                        Else
                            strin(c) = CStr(rec1.Fields(c).Value)
                        End If
                    Next
                    ' Eighteen columns, the widest count with a block: strin(0) to strin(17) go to
                    ' MaterialProperties18.
                    arrList.Add(New EngCalc.MaterialPropertiesDGR1.MaterialProperties18(strin(0), strin(1), strin(2), strin(3), strin(4), strin(5), strin(6), strin(7), strin(8), strin(9), strin(10), strin(11), strin(12), strin(13), strin(14), strin(15), strin(16), strin(17)))

                    rec1.MoveNext()

                Loop

            End If
            ' Reverses the list in place so the grid shows the last row read first: rows read as
            ' A, B, C appear as C, B, A.
            arrList.Reverse()
            ' The grid builds its columns from the properties of the row objects in the list;
            ' binding happens only after all rows are read, so an error part-way leaves the grid
            ' without any of these rows.
            Me.DataGrid1.DataSource = arrList
            Me.DataGrid1.BackColor = Color.Azure
            Me.DataGrid1.ForeColor = Color.Blue
            ' The recordset is closed once the list is bound; the list holds its own strings, so
            ' the grid keeps its rows.
            rec1.Close()


        Catch ex As Exception
            ' A failure opening or reading the table is shown to the user as its message, and the
            ' grid keeps whatever it showed before.
            MsgBox(ex.Message)
            Try
                ' rec1 may not be open when the error came from Open itself, so this close has its
                ' own empty Catch.
                rec1.Close()
            Catch
            End Try
        End Try
        ' Set after both steps even if either failed, so from here on Resize can lay the form out
        ' again; any Resize raised earlier, including those from the layout's own size changes,
        ' was ignored.
        bool_Intialize = True
    End Sub
    ''' <summary>
    ''' Reapplies the portrait or landscape layout when the screen's orientation changes, but only
    ''' for the three form sizes Load files as Device_Type 1; the square sizes of type 2 match
    ''' neither branch and are left alone. Errors are swallowed.
    ''' </summary>
    Private Sub FrmMultiValues_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Resize events raised before Load has finished, including those from ClientSize
            ' changes in the layouts, stop here.
            If bool_Intialize = False Then
                Exit Sub
            End If
            ' The same three sizes as the first branch of Load: 240 by 294, 320 by 188 and 320 by
            ' 214.
            If (Me.Height = 294 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Or (Me.Height = 214 And Me.Width = 320) Then
                ' Decided from the screen's bounds, as in Loadcontrols: wider than tall is
                ' landscape, taller than wide is portrait, and a square screen changes nothing.
                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then 'load landscape
                    If bool_LandScape = False Then
                        Me.LandScape()
                    End If
                    ' Cleared whenever the screen is landscape, so a later turn back to portrait
                    ' reruns Potraitnew.
                    bool_Potrait = False
                Else 'load portrait
                    'Width lessthen height portrait
                    If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                        If bool_Potrait = False Then
                            Me.Potraitnew()
                        End If
                        ' Likewise cleared in portrait, so the next turn to landscape reruns
                        ' LandScape.
                        bool_LandScape = False
                    End If
                End If
            Else
                ' For Device_Type 3 only the two flags are updated to follow the screen's
                ' orientation; no layout method is called.
                If Device_Type = 3 Then
                    If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then 'load landscape
                        If bool_LandScape = False Then
                        End If
                        bool_Potrait = False
                    Else 'load portrait
                        'Width lessthen height portrait
                        If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                            If bool_Potrait = False Then
                            End If
                            bool_LandScape = False
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The panel offset is the bar value times 5 pixels for the 240x294 form and times 6 for the
    ''' two 214-high sizes, 320x188 and 240x240. For example, value 20 in portrait moves the panel up 100 pixels, which
    ''' brings the row at y 132 to y 32, just under the title strip. At the top value of 82 the
    ''' offset is 410, and the last row, at 580, shows at y 170. Any other form size leaves the
    ''' panel where it is.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        If Me.Height = 294 And Me.Width = 240 Then
            ' A negative Top lifts the panel inside the page; value 0 puts it back at y 0.
            Panelscroll1.Top = -1 * (VScrollBar1.Value * 5)
        ElseIf (Me.Height = 214 And Me.Width = 320) Or (Me.Height = 188 And Me.Width = 320) Then
            ' Both 320-wide forms, 214 or 188 high, use 6 pixels per step: value 10 gives an
            ' offset of 60, lifting the row at y 100 to y 40.
            Panelscroll1.Top = -1 * (VScrollBar1.Value * 6)
        ElseIf (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 240) Then
            ' The 240-wide square forms, 214 or 240 high, share the 6-pixel step; at value 82 the
            ' offset is 492, so the last row, at 580, shows at y 88.
            Panelscroll1.Top = -1 * (VScrollBar1.Value * 6)
        End If
    End Sub
    ''' <summary>
    ''' Writes "label = value" into the title strip for the combo named by comboindex, using the
    ''' label on that combo's row (combo cbvalK with lblValues K+1). Example: if lblValues3 reads
    ''' Width and cbval2 shows 12, comboindex 3 gives "Width = 12". An empty combo text, or a
    ''' comboindex outside 1 to 18, leaves the title as it was.
    ''' </summary>
    Public Sub cbval_selecteditem()
        If comboindex = 1 Then
            ' Empty text means nothing is chosen or typed, so the old title stays rather than
            ' showing a bare "label = ".
            If Len(cbval0.Text) > 0 Then
                LblTitle1.Text = lblValues1.Text & " = " & cbval0.Text
            End If
        ElseIf comboindex = 2 Then
            If Len(cbval1.Text) > 0 Then
                LblTitle1.Text = lblValues2.Text & " = " & cbval1.Text
            End If
        ElseIf comboindex = 3 Then
            If Len(cbval2.Text) > 0 Then
                LblTitle1.Text = lblValues3.Text & " = " & cbval2.Text
            End If
        ElseIf comboindex = 4 Then
            If Len(cbval3.Text) > 0 Then
                LblTitle1.Text = lblValues4.Text & " = " & cbval3.Text
            End If
        ElseIf comboindex = 5 Then
            If Len(cbval4.Text) > 0 Then
                LblTitle1.Text = lblValues5.Text & " = " & cbval4.Text
            End If
        ElseIf comboindex = 6 Then
            If Len(cbval5.Text) > 0 Then
                LblTitle1.Text = lblValues6.Text & " = " & cbval5.Text
            End If
        ElseIf comboindex = 7 Then
            If Len(cbval6.Text) > 0 Then
                LblTitle1.Text = lblValues7.Text & " = " & cbval6.Text
            End If
        ElseIf comboindex = 8 Then
            If Len(cbval7.Text) > 0 Then
                LblTitle1.Text = lblValues8.Text & " = " & cbval7.Text
            End If
        ElseIf comboindex = 9 Then
            If Len(cbval8.Text) > 0 Then
                LblTitle1.Text = lblValues9.Text & " = " & cbval8.Text
            End If
        ElseIf comboindex = 10 Then

            ' Rows 10 to 18 keep the same pairing: comboindex n reads combo cbval(n - 1) and label
            ' lblValues n.
            If Len(cbval9.Text) > 0 Then
                LblTitle1.Text = lblValues10.Text & " = " & cbval9.Text
            End If

        ElseIf comboindex = 11 Then

            If Len(cbval10.Text) > 0 Then
                LblTitle1.Text = lblValues11.Text & " = " & cbval10.Text
            End If
        ElseIf comboindex = 12 Then
            If Len(cbval11.Text) > 0 Then
                LblTitle1.Text = lblValues12.Text & " = " & cbval11.Text
            End If
        ElseIf comboindex = 13 Then
            If Len(cbval12.Text) > 0 Then
                LblTitle1.Text = lblValues13.Text & " = " & cbval12.Text
            End If
        ElseIf comboindex = 14 Then

            If Len(cbval13.Text) > 0 Then
                LblTitle1.Text = lblValues14.Text & " = " & cbval13.Text
            End If
        ElseIf comboindex = 15 Then

            If Len(cbval14.Text) > 0 Then
                LblTitle1.Text = lblValues15.Text & " = " & cbval14.Text
            End If
        ElseIf comboindex = 16 Then

            If Len(cbval15.Text) > 0 Then
                LblTitle1.Text = lblValues16.Text & " = " & cbval15.Text
            End If
        ElseIf comboindex = 17 Then

            If Len(cbval16.Text) > 0 Then
                LblTitle1.Text = lblValues17.Text & " = " & cbval16.Text
            End If
        ElseIf comboindex = 18 Then
            If Len(cbval17.Text) > 0 Then
                ' Last pair: cbval17 with lblValues18, the bottom row at y 580.
                LblTitle1.Text = lblValues18.Text & " = " & cbval17.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each GotFocus handler records its combo as the one the title follows; cbval0 maps to 1 and
    ''' each later combo to one more than its number. Because the title uses comboindex and not the
    ''' combo that raised the change, changes func pushes into other combos still show the focused
    ''' combo's text.
    ''' </summary>
    Private Sub cbval0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval0.GotFocus
        comboindex = 1
    End Sub
    Private Sub cbval1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval1.GotFocus
        comboindex = 2
    End Sub
    Private Sub cbval2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval2.GotFocus
        comboindex = 3
    End Sub
    Private Sub cbval3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval3.GotFocus
        comboindex = 4
    End Sub
    Private Sub cbval4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval4.GotFocus
        comboindex = 5
    End Sub
    Private Sub cbval5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval5.GotFocus
        comboindex = 6
    End Sub
    Private Sub cbval6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval6.GotFocus
        comboindex = 7
    End Sub
    Private Sub cbval7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval7.GotFocus
        comboindex = 8
    End Sub
    Private Sub cbval8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval8.GotFocus
        comboindex = 9
    End Sub
    Private Sub cbval9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval9.GotFocus
        comboindex = 10
    End Sub
    Private Sub cbval10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval10.GotFocus
        comboindex = 11
    End Sub
    Private Sub cbval11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval11.GotFocus
        comboindex = 12
    End Sub
    Private Sub cbval12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval12.GotFocus
        comboindex = 13
    End Sub
    Private Sub cbval13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval13.GotFocus
        comboindex = 14
    End Sub
    Private Sub cbval14_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval14.GotFocus
        comboindex = 15
    End Sub
    Private Sub cbval15_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval15.GotFocus
        comboindex = 16
    End Sub
    Private Sub cbval16_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval16.GotFocus
        comboindex = 17
    End Sub
    ''' <summary>
    ''' cbval17 maps to 18, the last value cbval_selecteditem handles.
    ''' </summary>
    Private Sub cbval17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval17.GotFocus
        comboindex = 18
    End Sub
    ''' <summary>
    ''' Every SelectedIndexChanged handler has the same two steps: refresh the title from the
    ''' focused combo, then copy this combo's position to every combo through index and func.
    ''' </summary>
    Private Sub cbval0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval0.SelectedIndexChanged
        ' Runs first, so the title is written from the focused combo before func moves the others;
        ' when func itself changed this combo, this still shows the focused combo's text.
        cbval_selecteditem()
        Try
            ' SelectedIndex is stored as text; if the selection is cleared, -1 is passed on and
            ' func clears the combos too.
            index = cbval0.SelectedIndex.ToString
            ' func's assignments can raise these handlers for the other combos, each repeating
            ' these steps with the same position.
            func()
        Catch
        End Try

    End Sub
    Private Sub cbval1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval1.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval1.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval2.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval2.SelectedIndex.ToString
            func()
        Catch
        End Try

    End Sub
    Private Sub cbval3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval3.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval3.SelectedIndex.ToString
            func()
        Catch
        End Try

    End Sub
    Private Sub cbval4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval4.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval4.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval5.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval5.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval6.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval6.SelectedIndex.ToString
            func()
        Catch
        End Try

    End Sub
    Private Sub cbval7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval7.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval7.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same steps for cbval8, the combo on lblValues9's row.
    ''' </summary>
    Private Sub cbval8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval8.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval8.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval9.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval9.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval10.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval10.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval11.SelectedIndexChanged

        cbval_selecteditem()
        Try
            index = cbval11.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval12.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval12.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval13.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval13.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval14.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval14.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval15.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval15.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    Private Sub cbval16_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval16.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval16.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Last handler, for the bottom combo; same steps as cbval0's.
    ''' </summary>
    Private Sub cbval17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbval17.SelectedIndexChanged
        cbval_selecteditem()
        Try
            index = cbval17.SelectedIndex.ToString
            func()
        Catch
        End Try
    End Sub

End Class
#End Region
