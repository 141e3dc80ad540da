Partial Class frmNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents IList3 As System.Windows.Forms.ImageList
    Friend WithEvents IList4 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents cbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtUnitValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents rbutUnit As System.Windows.Forms.RadioButton
    Friend WithEvents rButProperty As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNew))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.IList3 = New System.Windows.Forms.ImageList()
        Me.IList4 = New System.Windows.Forms.ImageList()
        Me.cbUnit = New System.Windows.Forms.ComboBox()
        Me.txtUnitValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbProperty = New System.Windows.Forms.ComboBox()
        Me.rbutUnit = New System.Windows.Forms.RadioButton()
        Me.rButProperty = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Add"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Help"
        '
        'IList3
        '
        Me.IList3.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.IList3.ImageSize = New System.Drawing.Size(17, 20)
        '
        'IList4
        '
        Me.IList4.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.IList4.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.IList4.ImageSize = New System.Drawing.Size(41, 20)
        '
        'cbUnit
        '
        Me.cbUnit.Location = New System.Drawing.Point(0, 148)
        Me.cbUnit.Size = New System.Drawing.Size(240, 22)
        '
        'txtUnitValue
        '
        Me.txtUnitValue.Location = New System.Drawing.Point(62, 118)
        Me.txtUnitValue.Size = New System.Drawing.Size(178, 22)
        Me.txtUnitValue.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 120)
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.Text = "Base Unit"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(0, 80)
        Me.txtValue.Multiline = True
        Me.txtValue.Size = New System.Drawing.Size(240, 32)
        Me.txtValue.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(2, 56)
        Me.Label5.Size = New System.Drawing.Size(236, 20)
        Me.Label5.Text = " Unit Name"
        '
        'cbProperty
        '
        Me.cbProperty.Location = New System.Drawing.Point(0, 30)
        Me.cbProperty.Size = New System.Drawing.Size(240, 22)
        '
        'rbutUnit
        '
        Me.rbutUnit.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rbutUnit.Location = New System.Drawing.Point(142, 2)
        Me.rbutUnit.Size = New System.Drawing.Size(42, 20)
        Me.rbutUnit.Text = "Unit"
        '
        'rButProperty
        '
        Me.rButProperty.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rButProperty.Location = New System.Drawing.Point(36, 2)
        Me.rButProperty.Size = New System.Drawing.Size(66, 20)
        Me.rButProperty.Text = "Property"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-14, 24)
        Me.Panel1.Size = New System.Drawing.Size(268, 2)
        '
        'frmNew
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbUnit)
        Me.Controls.Add(Me.txtUnitValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbProperty)
        Me.Controls.Add(Me.rbutUnit)
        Me.Controls.Add(Me.rButProperty)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "New Values - EngCalc"

    End Sub

End Class
