Partial Class frmIECFrame
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents cboval0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboval5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblval0 As System.Windows.Forms.Label
    Friend WithEvents lblval1 As System.Windows.Forms.Label
    Friend WithEvents lblval2 As System.Windows.Forms.Label
    Friend WithEvents lblval3 As System.Windows.Forms.Label
    Friend WithEvents lblval4 As System.Windows.Forms.Label
    Friend WithEvents lblval5 As System.Windows.Forms.Label
    Friend WithEvents cboval7 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents cboval6 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval3 = New System.Windows.Forms.ComboBox
        Me.cboval4 = New System.Windows.Forms.ComboBox
        Me.cboval5 = New System.Windows.Forms.ComboBox
        Me.lblval0 = New System.Windows.Forms.Label
        Me.lblval1 = New System.Windows.Forms.Label
        Me.lblval2 = New System.Windows.Forms.Label
        Me.lblval3 = New System.Windows.Forms.Label
        Me.lblval4 = New System.Windows.Forms.Label
        Me.lblval5 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.cboval6 = New System.Windows.Forms.ComboBox
        Me.cboval7 = New System.Windows.Forms.ComboBox
        Me.lbl6 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Size = New System.Drawing.Size(240, 20)
        Me.lblTitle.Text = "IEC Frame Dimensions - AC Motors"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(152, 28)
        Me.cboval0.Size = New System.Drawing.Size(88, 22)
        '
        'cboval1
        '
        Me.cboval1.Location = New System.Drawing.Point(152, 56)
        Me.cboval1.Size = New System.Drawing.Size(88, 22)
        '
        'cboval2
        '
        Me.cboval2.Location = New System.Drawing.Point(152, 86)
        Me.cboval2.Size = New System.Drawing.Size(88, 22)
        '
        'cboval3
        '
        Me.cboval3.Location = New System.Drawing.Point(152, 116)
        Me.cboval3.Size = New System.Drawing.Size(88, 22)
        '
        'cboval4
        '
        Me.cboval4.Location = New System.Drawing.Point(152, 146)
        Me.cboval4.Size = New System.Drawing.Size(88, 22)
        '
        'cboval5
        '
        Me.cboval5.Location = New System.Drawing.Point(152, 176)
        Me.cboval5.Size = New System.Drawing.Size(88, 22)
        '
        'lblval0
        '
        Me.lblval0.Location = New System.Drawing.Point(2, 28)
        Me.lblval0.Size = New System.Drawing.Size(146, 20)
        Me.lblval0.Text = "Frame"
        '
        'lblval1
        '
        Me.lblval1.Location = New System.Drawing.Point(2, 56)
        Me.lblval1.Size = New System.Drawing.Size(146, 20)
        Me.lblval1.Text = "Shaft Diameter (mm)"
        '
        'lblval2
        '
        Me.lblval2.Location = New System.Drawing.Point(2, 86)
        Me.lblval2.Size = New System.Drawing.Size(146, 20)
        Me.lblval2.Text = "Shaft Depth (mm)"
        '
        'lblval3
        '
        Me.lblval3.Location = New System.Drawing.Point(2, 116)
        Me.lblval3.Size = New System.Drawing.Size(146, 20)
        Me.lblval3.Text = "Keyway Width (mm)"
        '
        'lblval4
        '
        Me.lblval4.Location = New System.Drawing.Point(2, 146)
        Me.lblval4.Size = New System.Drawing.Size(146, 20)
        Me.lblval4.Text = "Keyway Depth (mm)"
        '
        'lblval5
        '
        Me.lblval5.Location = New System.Drawing.Point(2, 178)
        Me.lblval5.Size = New System.Drawing.Size(146, 20)
        Me.lblval5.Text = "Thread (mm)"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Help"
        '
        'cboval6
        '
        Me.cboval6.Location = New System.Drawing.Point(140, 230)
        Me.cboval6.Visible = False
        '
        'cboval7
        '
        Me.cboval7.Location = New System.Drawing.Point(140, 204)
        Me.cboval7.Visible = False
        '
        'lbl6
        '
        Me.lbl6.Location = New System.Drawing.Point(60, 204)
        Me.lbl6.Size = New System.Drawing.Size(76, 20)
        Me.lbl6.Visible = False
        '
        'lbl7
        '
        Me.lbl7.Location = New System.Drawing.Point(2, 204)
        Me.lbl7.Size = New System.Drawing.Size(54, 20)
        Me.lbl7.Visible = False
        '
        'frmIECFrame
        '
        Me.Controls.Add(Me.cboval6)
        Me.Controls.Add(Me.cboval7)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.lblval5)
        Me.Controls.Add(Me.lblval4)
        Me.Controls.Add(Me.lblval3)
        Me.Controls.Add(Me.lblval2)
        Me.Controls.Add(Me.lblval1)
        Me.Controls.Add(Me.lblval0)
        Me.Controls.Add(Me.cboval5)
        Me.Controls.Add(Me.cboval4)
        Me.Controls.Add(Me.cboval3)
        Me.Controls.Add(Me.cboval2)
        Me.Controls.Add(Me.cboval1)
        Me.Controls.Add(Me.cboval0)
        Me.Controls.Add(Me.lblTitle)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "IEC Frame Dimensions - AC Motors  - EngCalc"

    End Sub
End Class
