Partial Class frmLicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdPcsh As System.Windows.Forms.Button
    Friend WithEvents lblEvalMessage As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtserial As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents cmdKey As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLicense))
        Me.cmdPcsh = New System.Windows.Forms.Button
        Me.lblEvalMessage = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtserial = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.cmdKey = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        '
        'cmdPcsh
        '
        Me.cmdPcsh.Location = New System.Drawing.Point(100, 14)
        Me.cmdPcsh.Size = New System.Drawing.Size(128, 20)
        Me.cmdPcsh.Text = "Purchase"
        '
        'lblEvalMessage
        '
        Me.lblEvalMessage.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblEvalMessage.Location = New System.Drawing.Point(0, 82)
        Me.lblEvalMessage.Size = New System.Drawing.Size(240, 24)
        Me.lblEvalMessage.Text = " Evaluation version will expire after 15 uses.                   Please register."
        Me.lblEvalMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 106)
        Me.Panel1.Size = New System.Drawing.Size(246, 2)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 114)
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.Text = "Serial"
        '
        'txtserial
        '
        Me.txtserial.Location = New System.Drawing.Point(58, 112)
        Me.txtserial.Size = New System.Drawing.Size(182, 22)
        Me.txtserial.Text = ""
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 138)
        Me.Panel2.Size = New System.Drawing.Size(246, 2)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 146)
        Me.Label3.Size = New System.Drawing.Size(50, 20)
        Me.Label3.Text = "Key"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(58, 144)
        Me.txtKey.Size = New System.Drawing.Size(182, 22)
        Me.txtKey.Text = ""
        '
        'cmdKey
        '
        Me.cmdKey.Location = New System.Drawing.Point(0, 170)
        Me.cmdKey.Size = New System.Drawing.Size(240, 20)
        Me.cmdKey.Text = "Enter Key"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(0, 196)
        Me.Label5.Size = New System.Drawing.Size(240, 30)
        Me.Label5.Text = "Developed by CYVELOR Technologies."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(0, 56)
        Me.Panel3.Size = New System.Drawing.Size(246, 2)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(0, 78)
        Me.Panel4.Size = New System.Drawing.Size(246, 2)
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkKhaki
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(-10, 58)
        Me.Panel5.Size = New System.Drawing.Size(252, 20)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 2)
        Me.Label1.Size = New System.Drawing.Size(252, 18)
        Me.Label1.Text = "EngCalc v2.0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(60, 52)
        '
        'frmLicense
        '
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdKey)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtserial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblEvalMessage)
        Me.Controls.Add(Me.cmdPcsh)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Registration - EngCalc"

    End Sub

End Class
