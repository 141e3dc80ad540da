''' <summary>
''' MxCalc's own settings (Menu_9 of MxCalc, the solver and the currency converter): the angle unit
''' (Angle_Type 0 degrees, 1 radians, 2 grads), the result format (Dec_Type 0 normal, 1 fixed with
''' DecP decimals, 2 scientific) and the skin (Curr_index, Skin.Green or Skin.Gray). MxCalc saves
''' Curr_index as its skin in DATA.txt, so a new skin shows the next time MxCalc opens.
''' </summary>
Public Class Preferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents radio_deg As System.Windows.Forms.RadioButton
    Friend WithEvents radio_rad As System.Windows.Forms.RadioButton
    Friend WithEvents radio_grad As System.Windows.Forms.RadioButton
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents radio_normal As System.Windows.Forms.RadioButton
    Friend WithEvents radio_fix As System.Windows.Forms.RadioButton
    Friend WithEvents radio_sci As System.Windows.Forms.RadioButton
    Friend WithEvents lblDec As System.Windows.Forms.Label
    Friend WithEvents Combo_dec As System.Windows.Forms.ComboBox
    Friend WithEvents lblSkin As System.Windows.Forms.Label
    Friend WithEvents radio_green As System.Windows.Forms.RadioButton
    Friend WithEvents radio_gray As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each group of radio buttons sits in its own panel, because radio buttons in one container
    ''' uncheck each other; the three panels keep angle, display and skin as separate choices.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' FitScreen runs after InitializeComponent so that it works on controls that already
        ' exist.
        FitScreen(Me)
    End Sub

    Private Sub InitializeComponent()
        Me.lblAngle = New System.Windows.Forms.Label
        Me.radio_deg = New System.Windows.Forms.RadioButton
        Me.radio_rad = New System.Windows.Forms.RadioButton
        Me.radio_grad = New System.Windows.Forms.RadioButton
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.radio_normal = New System.Windows.Forms.RadioButton
        Me.radio_fix = New System.Windows.Forms.RadioButton
        Me.radio_sci = New System.Windows.Forms.RadioButton
        Me.lblDec = New System.Windows.Forms.Label
        Me.Combo_dec = New System.Windows.Forms.ComboBox
        Me.lblSkin = New System.Windows.Forms.Label
        Me.radio_green = New System.Windows.Forms.RadioButton
        Me.radio_gray = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button

        Me.lblAngle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAngle.ForeColor = System.Drawing.Color.Navy
        Me.lblAngle.Location = New System.Drawing.Point(8, 4)
        Me.lblAngle.Size = New System.Drawing.Size(220, 18)
        Me.lblAngle.Text = "Angle"
        Me.radio_deg.Location = New System.Drawing.Point(4, 2)
        Me.radio_deg.Size = New System.Drawing.Size(72, 20)
        Me.radio_deg.Text = "Degrees"
        Me.radio_rad.Location = New System.Drawing.Point(78, 2)
        Me.radio_rad.Size = New System.Drawing.Size(72, 20)
        Me.radio_rad.Text = "Radians"
        Me.radio_grad.Location = New System.Drawing.Point(152, 2)
        Me.radio_grad.Size = New System.Drawing.Size(72, 20)
        Me.radio_grad.Text = "Grads"
        Me.Panel1.Controls.Add(Me.radio_deg)
        Me.Panel1.Controls.Add(Me.radio_rad)
        Me.Panel1.Controls.Add(Me.radio_grad)
        Me.Panel1.Location = New System.Drawing.Point(8, 24)
        Me.Panel1.Size = New System.Drawing.Size(226, 24)

        Me.lblDisplay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDisplay.ForeColor = System.Drawing.Color.Navy
        Me.lblDisplay.Location = New System.Drawing.Point(8, 56)
        Me.lblDisplay.Size = New System.Drawing.Size(220, 18)
        Me.lblDisplay.Text = "Display"
        Me.radio_normal.Location = New System.Drawing.Point(4, 2)
        Me.radio_normal.Size = New System.Drawing.Size(72, 20)
        Me.radio_normal.Text = "Normal"
        Me.radio_fix.Location = New System.Drawing.Point(78, 2)
        Me.radio_fix.Size = New System.Drawing.Size(72, 20)
        Me.radio_fix.Text = "Fixed"
        Me.radio_sci.Location = New System.Drawing.Point(152, 2)
        Me.radio_sci.Size = New System.Drawing.Size(72, 20)
        Me.radio_sci.Text = "Scientific"
        Me.Panel2.Controls.Add(Me.radio_normal)
        Me.Panel2.Controls.Add(Me.radio_fix)
        Me.Panel2.Controls.Add(Me.radio_sci)
        Me.Panel2.Location = New System.Drawing.Point(8, 76)
        Me.Panel2.Size = New System.Drawing.Size(226, 24)
        Me.lblDec.Location = New System.Drawing.Point(12, 108)
        Me.lblDec.Size = New System.Drawing.Size(120, 18)
        Me.lblDec.Text = "Decimal places"
        For i As Integer = 0 To 9
            Me.Combo_dec.Items.Add(CStr(i))
        Next
        Me.Combo_dec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_dec.Location = New System.Drawing.Point(136, 104)
        Me.Combo_dec.Size = New System.Drawing.Size(60, 22)

        Me.lblSkin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSkin.ForeColor = System.Drawing.Color.Navy
        Me.lblSkin.Location = New System.Drawing.Point(8, 136)
        Me.lblSkin.Size = New System.Drawing.Size(220, 18)
        Me.lblSkin.Text = "Skin (next time MxCalc opens)"
        Me.radio_green.Location = New System.Drawing.Point(4, 2)
        Me.radio_green.Size = New System.Drawing.Size(72, 20)
        Me.radio_green.Text = "Green"
        Me.radio_gray.Location = New System.Drawing.Point(78, 2)
        Me.radio_gray.Size = New System.Drawing.Size(72, 20)
        Me.radio_gray.Text = "Gray"
        Me.Panel3.Controls.Add(Me.radio_green)
        Me.Panel3.Controls.Add(Me.radio_gray)
        Me.Panel3.Location = New System.Drawing.Point(8, 156)
        Me.Panel3.Size = New System.Drawing.Size(226, 24)

        Me.ButtonOK.Location = New System.Drawing.Point(40, 200)
        Me.ButtonOK.Size = New System.Drawing.Size(72, 24)
        Me.ButtonOK.Text = "OK"
        Me.ButtonCancel.Location = New System.Drawing.Point(128, 200)
        Me.ButtonCancel.Size = New System.Drawing.Size(72, 24)
        Me.ButtonCancel.Text = "Cancel"

        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblDisplay)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblDec)
        Me.Controls.Add(Me.Combo_dec)
        Me.Controls.Add(Me.lblSkin)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.MinimizeBox = False
        Me.Text = "Preferences"
    End Sub

    ' Shows the settings MxCalc works with now.
    Private Sub Preferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each radio is set from a comparison, so a value of 0, 1 or 2 checks exactly one button
        ' of its group, and any other value leaves the whole group unchecked.
        radio_deg.Checked = (Angle_Type = 0)
        radio_rad.Checked = (Angle_Type = 1)
        radio_grad.Checked = (Angle_Type = 2)
        radio_normal.Checked = (Dec_Type = 0)
        radio_fix.Checked = (Dec_Type = 1)
        radio_sci.Checked = (Dec_Type = 2)
        ' A DecP outside 0 to 9 leaves the list with no selection, and OK then keeps DecP as it
        ' was.
        If DecP >= 0 And DecP <= 9 Then Combo_dec.SelectedIndex = DecP
        radio_green.Checked = (Curr_index = Skin.Green)
        radio_gray.Checked = (Curr_index = Skin.Gray)
    End Sub

    ' Only OK changes the settings; Cancel closes without touching them.
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Each global is written only from a checked button, so a group with nothing checked
        ' leaves its setting unchanged; for example, an Angle_Type of 5 survives OK untouched.
        If radio_deg.Checked Then Angle_Type = 0
        If radio_rad.Checked Then Angle_Type = 1
        If radio_grad.Checked Then Angle_Type = 2
        If radio_normal.Checked Then Dec_Type = 0
        If radio_fix.Checked Then Dec_Type = 1
        If radio_sci.Checked Then Dec_Type = 2
        If Combo_dec.SelectedIndex >= 0 Then DecP = Combo_dec.SelectedIndex
        If radio_green.Checked Then Curr_index = Skin.Green
        If radio_gray.Checked Then Curr_index = Skin.Gray
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub
End Class
