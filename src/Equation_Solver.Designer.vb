Partial Class Equation_Solver
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txt_Z3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Y3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_X3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Z2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Y2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_X2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Z1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Y1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_X1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_RX As System.Windows.Forms.TextBox
    Friend WithEvents txt_RY As System.Windows.Forms.TextBox
    Friend WithEvents txt_RZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_E3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_E1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_E2 As System.Windows.Forms.TextBox
    Friend WithEvents lst_Functions As System.Windows.Forms.ListBox
    Friend WithEvents lbl_R2 As System.Windows.Forms.Label
    Friend WithEvents lbl_R1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Z3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Z2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Y3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Y2 As System.Windows.Forms.Label
    Friend WithEvents lbl_X3 As System.Windows.Forms.Label
    Friend WithEvents lbl_X2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Y1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Z1 As System.Windows.Forms.Label
    Friend WithEvents lbl_X1 As System.Windows.Forms.Label
    Friend WithEvents lbl_R3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Head As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Menu As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_Head = New System.Windows.Forms.Label
        Me.lst_Functions = New System.Windows.Forms.ListBox
        Me.lbl_R3 = New System.Windows.Forms.Label
        Me.lbl_R2 = New System.Windows.Forms.Label
        Me.lbl_R1 = New System.Windows.Forms.Label
        Me.lbl_Z3 = New System.Windows.Forms.Label
        Me.lbl_Z2 = New System.Windows.Forms.Label
        Me.lbl_Y3 = New System.Windows.Forms.Label
        Me.lbl_Y2 = New System.Windows.Forms.Label
        Me.lbl_X3 = New System.Windows.Forms.Label
        Me.lbl_X2 = New System.Windows.Forms.Label
        Me.lbl_Y1 = New System.Windows.Forms.Label
        Me.lbl_Z1 = New System.Windows.Forms.Label
        Me.lbl_X1 = New System.Windows.Forms.Label
        Me.txt_E3 = New System.Windows.Forms.TextBox
        Me.txt_E1 = New System.Windows.Forms.TextBox
        Me.txt_E2 = New System.Windows.Forms.TextBox
        Me.txt_RX = New System.Windows.Forms.TextBox
        Me.txt_RY = New System.Windows.Forms.TextBox
        Me.txt_RZ = New System.Windows.Forms.TextBox
        Me.txt_X3 = New System.Windows.Forms.TextBox
        Me.txt_Y3 = New System.Windows.Forms.TextBox
        Me.txt_Z3 = New System.Windows.Forms.TextBox
        Me.txt_X2 = New System.Windows.Forms.TextBox
        Me.txt_Z1 = New System.Windows.Forms.TextBox
        Me.txt_Y1 = New System.Windows.Forms.TextBox
        Me.txt_X1 = New System.Windows.Forms.TextBox
        Me.txt_Y2 = New System.Windows.Forms.TextBox
        Me.txt_Z2 = New System.Windows.Forms.TextBox
        Me.Panel1.Controls.Add(Me.lbl_Head)
        Me.Panel1.Controls.Add(Me.lst_Functions)
        Me.Panel1.Controls.Add(Me.lbl_R3)
        Me.Panel1.Controls.Add(Me.lbl_R2)
        Me.Panel1.Controls.Add(Me.lbl_R1)
        Me.Panel1.Controls.Add(Me.lbl_Z3)
        Me.Panel1.Controls.Add(Me.lbl_Z2)
        Me.Panel1.Controls.Add(Me.lbl_Y3)
        Me.Panel1.Controls.Add(Me.lbl_Y2)
        Me.Panel1.Controls.Add(Me.lbl_X3)
        Me.Panel1.Controls.Add(Me.lbl_X2)
        Me.Panel1.Controls.Add(Me.lbl_Y1)
        Me.Panel1.Controls.Add(Me.lbl_Z1)
        Me.Panel1.Controls.Add(Me.lbl_X1)
        Me.Panel1.Controls.Add(Me.txt_E3)
        Me.Panel1.Controls.Add(Me.txt_E1)
        Me.Panel1.Controls.Add(Me.txt_E2)
        Me.Panel1.Controls.Add(Me.txt_RX)
        Me.Panel1.Controls.Add(Me.txt_RY)
        Me.Panel1.Controls.Add(Me.txt_RZ)
        Me.Panel1.Controls.Add(Me.txt_X3)
        Me.Panel1.Controls.Add(Me.txt_Y3)
        Me.Panel1.Controls.Add(Me.txt_Z3)
        Me.Panel1.Controls.Add(Me.txt_X2)
        Me.Panel1.Controls.Add(Me.txt_Z1)
        Me.Panel1.Controls.Add(Me.txt_Y1)
        Me.Panel1.Controls.Add(Me.txt_X1)
        Me.Panel1.Controls.Add(Me.txt_Y2)
        Me.Panel1.Controls.Add(Me.txt_Z2)
        Me.Panel1.Size = New System.Drawing.Size(240, 154)
        '
        'lbl_Head
        '
        Me.lbl_Head.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Head.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_Head.Location = New System.Drawing.Point(14, 8)
        Me.lbl_Head.Size = New System.Drawing.Size(168, 16)
        Me.lbl_Head.Text = "Quadratic Simultaneous"
        Me.lbl_Head.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lst_Functions
        '
        Me.lst_Functions.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lst_Functions.Items.Add("Quadratic Equation")
        Me.lst_Functions.Items.Add("Quadratic Simultaneous")
        Me.lst_Functions.Items.Add("Cubic Simultaneous")
        Me.lst_Functions.Location = New System.Drawing.Point(58, 34)
        Me.lst_Functions.Size = New System.Drawing.Size(182, 56)
        Me.lst_Functions.Visible = False
        '
        'lbl_R3
        '
        Me.lbl_R3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_R3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_R3.Location = New System.Drawing.Point(158, 126)
        Me.lbl_R3.Size = New System.Drawing.Size(28, 20)
        Me.lbl_R3.Text = "z ="
        Me.lbl_R3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_R2
        '
        Me.lbl_R2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_R2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_R2.Location = New System.Drawing.Point(82, 126)
        Me.lbl_R2.Size = New System.Drawing.Size(28, 20)
        Me.lbl_R2.Text = "y ="
        Me.lbl_R2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_R1
        '
        Me.lbl_R1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_R1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_R1.Location = New System.Drawing.Point(6, 126)
        Me.lbl_R1.Size = New System.Drawing.Size(28, 20)
        Me.lbl_R1.Text = "x ="
        Me.lbl_R1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Z3
        '
        Me.lbl_Z3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Z3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_Z3.Location = New System.Drawing.Point(170, 96)
        Me.lbl_Z3.Size = New System.Drawing.Size(26, 20)
        Me.lbl_Z3.Text = "z  ="
        '
        'lbl_Z2
        '
        Me.lbl_Z2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Z2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_Z2.Location = New System.Drawing.Point(170, 66)
        Me.lbl_Z2.Size = New System.Drawing.Size(26, 20)
        Me.lbl_Z2.Text = "z  ="
        '
        'lbl_Y3
        '
        Me.lbl_Y3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Y3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_Y3.Location = New System.Drawing.Point(106, 96)
        Me.lbl_Y3.Size = New System.Drawing.Size(24, 20)
        Me.lbl_Y3.Text = "y +"
        '
        'lbl_Y2
        '
        Me.lbl_Y2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Y2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_Y2.Location = New System.Drawing.Point(106, 66)
        Me.lbl_Y2.Size = New System.Drawing.Size(24, 20)
        Me.lbl_Y2.Text = "y +"
        '
        'lbl_X3
        '
        Me.lbl_X3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_X3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_X3.Location = New System.Drawing.Point(42, 96)
        Me.lbl_X3.Size = New System.Drawing.Size(24, 20)
        Me.lbl_X3.Text = "x +"
        '
        'lbl_X2
        '
        Me.lbl_X2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_X2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_X2.Location = New System.Drawing.Point(42, 66)
        Me.lbl_X2.Size = New System.Drawing.Size(24, 20)
        Me.lbl_X2.Text = "x +"
        '
        'lbl_Y1
        '
        Me.lbl_Y1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Y1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_Y1.Location = New System.Drawing.Point(106, 36)
        Me.lbl_Y1.Size = New System.Drawing.Size(24, 20)
        Me.lbl_Y1.Text = "y +"
        '
        'lbl_Z1
        '
        Me.lbl_Z1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Z1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_Z1.Location = New System.Drawing.Point(170, 36)
        Me.lbl_Z1.Size = New System.Drawing.Size(26, 20)
        Me.lbl_Z1.Text = "z  ="
        '
        'lbl_X1
        '
        Me.lbl_X1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_X1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_X1.Location = New System.Drawing.Point(42, 36)
        Me.lbl_X1.Size = New System.Drawing.Size(24, 20)
        Me.lbl_X1.Text = "x +"
        '
        'txt_E3
        '
        Me.txt_E3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_E3.Location = New System.Drawing.Point(196, 94)
        Me.txt_E3.Size = New System.Drawing.Size(40, 22)
        Me.txt_E3.Text = ""
        '
        'txt_E1
        '
        Me.txt_E1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_E1.Location = New System.Drawing.Point(196, 34)
        Me.txt_E1.Size = New System.Drawing.Size(40, 22)
        Me.txt_E1.Text = ""
        '
        'txt_E2
        '
        Me.txt_E2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_E2.Location = New System.Drawing.Point(196, 64)
        Me.txt_E2.Size = New System.Drawing.Size(40, 22)
        Me.txt_E2.Text = ""
        '
        'txt_RX
        '
        Me.txt_RX.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_RX.Location = New System.Drawing.Point(34, 124)
        Me.txt_RX.Size = New System.Drawing.Size(48, 22)
        Me.txt_RX.Text = ""
        '
        'txt_RY
        '
        Me.txt_RY.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_RY.Location = New System.Drawing.Point(110, 124)
        Me.txt_RY.Size = New System.Drawing.Size(48, 22)
        Me.txt_RY.Text = ""
        '
        'txt_RZ
        '
        Me.txt_RZ.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_RZ.Location = New System.Drawing.Point(186, 124)
        Me.txt_RZ.Size = New System.Drawing.Size(48, 22)
        Me.txt_RZ.Text = ""
        '
        'txt_X3
        '
        Me.txt_X3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_X3.Location = New System.Drawing.Point(2, 94)
        Me.txt_X3.Size = New System.Drawing.Size(40, 22)
        Me.txt_X3.Text = ""
        '
        'txt_Y3
        '
        Me.txt_Y3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Y3.Location = New System.Drawing.Point(66, 94)
        Me.txt_Y3.Size = New System.Drawing.Size(40, 22)
        Me.txt_Y3.Text = ""
        '
        'txt_Z3
        '
        Me.txt_Z3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Z3.Location = New System.Drawing.Point(130, 94)
        Me.txt_Z3.Size = New System.Drawing.Size(40, 22)
        Me.txt_Z3.Text = ""
        '
        'txt_X2
        '
        Me.txt_X2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_X2.Location = New System.Drawing.Point(2, 64)
        Me.txt_X2.Size = New System.Drawing.Size(40, 22)
        Me.txt_X2.Text = ""
        '
        'txt_Z1
        '
        Me.txt_Z1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Z1.Location = New System.Drawing.Point(130, 34)
        Me.txt_Z1.Size = New System.Drawing.Size(40, 22)
        Me.txt_Z1.Text = ""
        '
        'txt_Y1
        '
        Me.txt_Y1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Y1.Location = New System.Drawing.Point(66, 34)
        Me.txt_Y1.Size = New System.Drawing.Size(40, 22)
        Me.txt_Y1.Text = ""
        '
        'txt_X1
        '
        Me.txt_X1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_X1.Location = New System.Drawing.Point(2, 34)
        Me.txt_X1.Size = New System.Drawing.Size(40, 22)
        Me.txt_X1.Text = ""
        '
        'txt_Y2
        '
        Me.txt_Y2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Y2.Location = New System.Drawing.Point(66, 64)
        Me.txt_Y2.Size = New System.Drawing.Size(40, 22)
        Me.txt_Y2.Text = ""
        '
        'txt_Z2
        '
        Me.txt_Z2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_Z2.Location = New System.Drawing.Point(130, 64)
        Me.txt_Z2.Size = New System.Drawing.Size(40, 22)
        Me.txt_Z2.Text = ""
        '
        'Equation_Solver
        '
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Text = "MxCalc"

    End Sub

End Class
