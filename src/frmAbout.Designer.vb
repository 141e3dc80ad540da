Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        FitScreen(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtserialz As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtserialz = New System.Windows.Forms.TextBox
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(60, 52)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 88)
        Me.Label2.Size = New System.Drawing.Size(54, 20)
        Me.Label2.Text = "Serials"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(2, 182)
        Me.Label3.Size = New System.Drawing.Size(236, 14)
        Me.Label3.Text = "This Computer Program is protected by copyright law."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Firebrick
        Me.Label4.Location = New System.Drawing.Point(30, 204)
        Me.Label4.Size = New System.Drawing.Size(164, 14)
        Me.Label4.Text = "Developed by Fabrikam Labs."
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Olive
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(88, 20)
        Me.Panel5.Size = New System.Drawing.Size(140, 18)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Size = New System.Drawing.Size(140, 18)
        Me.Label1.Text = "EngCalc v2.0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtserialz
        '
        Me.txtserialz.Location = New System.Drawing.Point(0, 114)
        Me.txtserialz.Multiline = True
        Me.txtserialz.Size = New System.Drawing.Size(240, 58)
        Me.txtserialz.Text = ""
        Me.txtserialz.WordWrap = False
        '
        'frmAbout
        '
        Me.Controls.Add(Me.txtserialz)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MinimizeBox = False
        Me.Text = "About - EngCalc "

    End Sub

End Class
