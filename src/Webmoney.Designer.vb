Partial Public Class Webmoney
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lstcurrency As System.Windows.Forms.ListBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents btnbase As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents btncurr1 As System.Windows.Forms.Button
    Friend WithEvents btncurr2 As System.Windows.Forms.Button
    Friend WithEvents txtcurr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtcurr1 As System.Windows.Forms.TextBox
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_web As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Menu As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbldate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtcurr2 = New System.Windows.Forms.TextBox
        Me.txtcurr1 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lstcurrency = New System.Windows.Forms.ListBox
        Me.btnbase = New System.Windows.Forms.Button
        Me.btncurr1 = New System.Windows.Forms.Button
        Me.btncurr2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnl_web = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lbldate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbldate.Location = New System.Drawing.Point(92, 0)
        Me.lbldate.Size = New System.Drawing.Size(148, 16)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(188, 166)
        Me.Label3.Size = New System.Drawing.Size(52, 18)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(188, 140)
        Me.Label2.Size = New System.Drawing.Size(52, 18)
        Me.txtcurr2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtcurr2.Location = New System.Drawing.Point(104, 162)
        Me.txtcurr2.Size = New System.Drawing.Size(80, 22)
        Me.txtcurr2.Text = ""
        Me.txtcurr1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtcurr1.Location = New System.Drawing.Point(104, 138)
        Me.txtcurr1.Size = New System.Drawing.Size(80, 22)
        Me.txtcurr1.Text = ""
        Me.ComboBox4.Location = New System.Drawing.Point(1, 138)
        Me.ComboBox4.Size = New System.Drawing.Size(101, 22)
        Me.TextBox10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox10.Location = New System.Drawing.Point(160, 114)
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(80, 22)
        Me.TextBox10.Text = ""
        Me.TextBox11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox11.Location = New System.Drawing.Point(80, 114)
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(80, 22)
        Me.TextBox11.Text = ""
        Me.TextBox12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox12.Location = New System.Drawing.Point(0, 114)
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(80, 22)
        Me.TextBox12.Text = ""
        Me.TextBox7.Location = New System.Drawing.Point(160, 90)
        Me.TextBox7.Size = New System.Drawing.Size(80, 22)
        Me.TextBox7.Text = ""
        Me.TextBox8.Location = New System.Drawing.Point(80, 90)
        Me.TextBox8.Size = New System.Drawing.Size(80, 22)
        Me.TextBox8.Text = ""
        Me.TextBox9.Location = New System.Drawing.Point(0, 90)
        Me.TextBox9.Size = New System.Drawing.Size(80, 22)
        Me.TextBox9.Text = ""
        Me.TextBox4.Location = New System.Drawing.Point(160, 66)
        Me.TextBox4.Size = New System.Drawing.Size(80, 22)
        Me.TextBox4.Text = ""
        Me.TextBox5.Location = New System.Drawing.Point(80, 66)
        Me.TextBox5.Size = New System.Drawing.Size(80, 22)
        Me.TextBox5.Text = ""
        Me.TextBox6.Location = New System.Drawing.Point(0, 66)
        Me.TextBox6.Size = New System.Drawing.Size(80, 22)
        Me.TextBox6.Text = ""
        Me.TextBox3.Location = New System.Drawing.Point(160, 42)
        Me.TextBox3.Size = New System.Drawing.Size(80, 22)
        Me.TextBox3.Text = ""
        Me.TextBox2.Location = New System.Drawing.Point(80, 42)
        Me.TextBox2.Size = New System.Drawing.Size(80, 22)
        Me.TextBox2.Text = ""
        Me.TextBox1.Location = New System.Drawing.Point(0, 42)
        Me.TextBox1.Size = New System.Drawing.Size(80, 22)
        Me.TextBox1.Text = ""
        Me.lstcurrency.Location = New System.Drawing.Point(256, 44)
        Me.lstcurrency.Size = New System.Drawing.Size(240, 142)
        Me.lstcurrency.Visible = False
        Me.btnbase.Location = New System.Drawing.Point(0, 18)
        Me.btnbase.Size = New System.Drawing.Size(80, 23)
        Me.btncurr1.Location = New System.Drawing.Point(80, 18)
        Me.btncurr1.Size = New System.Drawing.Size(80, 23)
        Me.btncurr2.Location = New System.Drawing.Point(160, 18)
        Me.btncurr2.Size = New System.Drawing.Size(80, 23)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.Text = "Updated  :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.pnl_web.BackColor = System.Drawing.Color.SteelBlue
        Me.pnl_web.Controls.Add(Me.Label1)
        Me.pnl_web.Controls.Add(Me.ProgressBar1)
        Me.pnl_web.Location = New System.Drawing.Point(0, -28)
        Me.pnl_web.Size = New System.Drawing.Size(240, 142)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(2, 30)
        Me.Label1.Size = New System.Drawing.Size(190, 20)
        Me.Label1.Text = "Updating Currency Values......"
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 56)
        Me.ProgressBar1.Size = New System.Drawing.Size(236, 36)
        Me.ClientSize = New System.Drawing.Size(242, 270)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnl_web)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btncurr2)
        Me.Controls.Add(Me.btncurr1)
        Me.Controls.Add(Me.btnbase)
        Me.Controls.Add(Me.lstcurrency)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtcurr2)
        Me.Controls.Add(Me.txtcurr1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.MinimizeBox = False
        Me.Text = "MxCalc"

    End Sub
End Class
