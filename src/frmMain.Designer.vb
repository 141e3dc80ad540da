Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lstMain As System.Windows.Forms.ListBox
    Friend WithEvents lblDisplay As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu2 As System.Windows.Forms.MainMenu
    Friend WithEvents mainlaunch As PictureButton
    Friend WithEvents EngCalclogo As PictureButton
    Friend WithEvents IList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IListlogo2 As System.Windows.Forms.ImageList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panelgp As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lstMain = New System.Windows.Forms.ListBox
        Me.lblDisplay = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.MainMenu2 = New System.Windows.Forms.MainMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.IList1 = New System.Windows.Forms.ImageList
        Me.Label2 = New System.Windows.Forms.Label
        Me.IListlogo2 = New System.Windows.Forms.ImageList
        Me.Panelgp = New System.Windows.Forms.Panel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-15, 99)
        Me.Panel2.Size = New System.Drawing.Size(272, 2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "MxCalc |"
        '
        'lstMain
        '
        Me.lstMain.Location = New System.Drawing.Point(0, 106)
        Me.lstMain.Size = New System.Drawing.Size(240, 128)
        '
        'lblDisplay
        '
        Me.lblDisplay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDisplay.Location = New System.Drawing.Point(0, 58)
        Me.lblDisplay.Multiline = True
        Me.lblDisplay.Size = New System.Drawing.Size(240, 42)
        Me.lblDisplay.Text = ""
        Me.lblDisplay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-11, 238)
        Me.Panel1.Size = New System.Drawing.Size(262, 2)
        '
        'MenuItem2
        '
        Me.MenuItem2.MenuItems.Add(Me.MenuItem7)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem11)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem12)
        Me.MenuItem2.Text = "Options |"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "Settings"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "Customize"
        '
        'MenuItem12
        '
        Me.MenuItem12.Text = "New"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(-2, 57)
        Me.Panel4.Size = New System.Drawing.Size(264, 2)
        '
        'MainMenu2
        '
        Me.MainMenu2.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu2.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu2.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem3
        '
        Me.MenuItem3.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem6)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem3.Text = "Help"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "Contents"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "About"
        '
        'IList1
        '
        Me.IList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.IList1.ImageSize = New System.Drawing.Size(240, 24)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(64, 16)
        Me.Label2.Size = New System.Drawing.Size(174, 38)
        Me.Label2.Text = "<--Tap here to Select a Group"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IListlogo2
        '
        Me.IListlogo2.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.IListlogo2.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.IListlogo2.ImageSize = New System.Drawing.Size(62, 51)
        '
        'Panelgp
        '
        Me.Panelgp.Controls.Add(Me.ListBox1)
        Me.Panelgp.Location = New System.Drawing.Point(0, 58)
        Me.Panelgp.Size = New System.Drawing.Size(240, 208)
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(0, 6)
        Me.ListBox1.Size = New System.Drawing.Size(240, 198)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(244, 42)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Size = New System.Drawing.Size(50, 14)
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Register"
        '
        'frmMain
        '
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panelgp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstMain)
        Me.Controls.Add(Me.lblDisplay)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Menu = Me.MainMenu2
        Me.MinimizeBox = False
        Me.Text = "Main Menu - EngCalc "

    End Sub

End Class
