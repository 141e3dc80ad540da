Partial Public Class frmMainSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radio_metric As System.Windows.Forms.RadioButton
    Friend WithEvents radio_us As System.Windows.Forms.RadioButton
    Friend WithEvents radio_sci As System.Windows.Forms.RadioButton
    Friend WithEvents radio_normal As System.Windows.Forms.RadioButton
    Friend WithEvents radio_fix As System.Windows.Forms.RadioButton
    Friend WithEvents Combo_dec As System.Windows.Forms.ComboBox
    Friend WithEvents N_iputpanel As System.Windows.Forms.RadioButton
    Friend WithEvents Y_iputpanel As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Combo_dec = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.radio_metric = New System.Windows.Forms.RadioButton
        Me.radio_us = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.radio_sci = New System.Windows.Forms.RadioButton
        Me.radio_normal = New System.Windows.Forms.RadioButton
        Me.radio_fix = New System.Windows.Forms.RadioButton
        Me.N_iputpanel = New System.Windows.Forms.RadioButton
        Me.Y_iputpanel = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(24, 2)
        Me.Label4.Size = New System.Drawing.Size(198, 20)
        Me.Label4.Text = "Show Input Panel on Focus"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(122, 64)
        Me.Label3.Text = "No Of Decimals"
        '
        'Combo_dec
        '
        Me.Combo_dec.Items.Add("0")
        Me.Combo_dec.Items.Add("1")
        Me.Combo_dec.Items.Add("2")
        Me.Combo_dec.Items.Add("3")
        Me.Combo_dec.Items.Add("4")
        Me.Combo_dec.Items.Add("5")
        Me.Combo_dec.Items.Add("6")
        Me.Combo_dec.Items.Add("7")
        Me.Combo_dec.Items.Add("8")
        Me.Combo_dec.Items.Add("9")
        Me.Combo_dec.Location = New System.Drawing.Point(122, 84)
        Me.Combo_dec.Size = New System.Drawing.Size(64, 22)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 4)
        Me.Label2.Size = New System.Drawing.Size(42, 20)
        Me.Label2.Text = "Units"
        '
        'radio_metric
        '
        Me.radio_metric.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.radio_metric.Location = New System.Drawing.Point(140, 4)
        Me.radio_metric.Size = New System.Drawing.Size(98, 20)
        Me.radio_metric.Text = "Metric Units"
        '
        'radio_us
        '
        Me.radio_us.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.radio_us.Location = New System.Drawing.Point(66, 4)
        Me.radio_us.Size = New System.Drawing.Size(74, 20)
        Me.radio_us.Text = "US Units"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(24, 4)
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.Text = "OutPut"
        '
        'radio_sci
        '
        Me.radio_sci.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.radio_sci.Location = New System.Drawing.Point(122, 24)
        Me.radio_sci.Size = New System.Drawing.Size(82, 20)
        Me.radio_sci.Text = "Scientific"
        '
        'radio_normal
        '
        Me.radio_normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.radio_normal.Location = New System.Drawing.Point(122, 4)
        Me.radio_normal.Size = New System.Drawing.Size(82, 20)
        Me.radio_normal.Text = "Normal"
        '
        'radio_fix
        '
        Me.radio_fix.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.radio_fix.Location = New System.Drawing.Point(122, 44)
        Me.radio_fix.Size = New System.Drawing.Size(82, 20)
        Me.radio_fix.Text = "Fixed"
        '
        'N_iputpanel
        '
        Me.N_iputpanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.N_iputpanel.Location = New System.Drawing.Point(122, 42)
        Me.N_iputpanel.Size = New System.Drawing.Size(82, 20)
        Me.N_iputpanel.Text = "No"
        '
        'Y_iputpanel
        '
        Me.Y_iputpanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Y_iputpanel.Location = New System.Drawing.Point(122, 22)
        Me.Y_iputpanel.Size = New System.Drawing.Size(82, 20)
        Me.Y_iputpanel.Text = "Yes"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.radio_us)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.radio_metric)
        Me.Panel1.Size = New System.Drawing.Size(240, 28)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.radio_sci)
        Me.Panel2.Controls.Add(Me.radio_normal)
        Me.Panel2.Controls.Add(Me.radio_fix)
        Me.Panel2.Controls.Add(Me.Combo_dec)
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Size = New System.Drawing.Size(240, 108)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.ButtonCancel)
        Me.Panel3.Controls.Add(Me.ButtonOK)
        Me.Panel3.Controls.Add(Me.N_iputpanel)
        Me.Panel3.Controls.Add(Me.Y_iputpanel)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(0, 130)
        Me.Panel3.Size = New System.Drawing.Size(240, 84)
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonCancel.Location = New System.Drawing.Point(124, 62)
        Me.ButtonCancel.Text = "Cancel"
        '
        'ButtonOK
        '
        Me.ButtonOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ButtonOK.Location = New System.Drawing.Point(44, 62)
        Me.ButtonOK.Text = "OK"
        '
        'frmMainSettings
        '
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Text = "Preferences"

    End Sub

End Class
