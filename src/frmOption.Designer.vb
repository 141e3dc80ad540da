Partial Class frmoption
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents lst1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbutUnit As System.Windows.Forms.RadioButton
    Friend WithEvents rButProperty As System.Windows.Forms.RadioButton
    Friend WithEvents rbutFormula As System.Windows.Forms.RadioButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents rbutGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rightarr As EngCalc.PictureButton
    Friend WithEvents leftarr As EngCalc.PictureButton
    Friend WithEvents rightdblarr As EngCalc.PictureButton
    Friend WithEvents leftdblarr As EngCalc.PictureButton
    Friend WithEvents cbProperty1 As System.Windows.Forms.ComboBox
    Friend WithEvents IList1 As System.Windows.Forms.ImageList

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmoption))
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lst2 = New System.Windows.Forms.ListBox
        Me.lst1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbProperty1 = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbutUnit = New System.Windows.Forms.RadioButton
        Me.rButProperty = New System.Windows.Forms.RadioButton
        Me.rbutFormula = New System.Windows.Forms.RadioButton
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.rbutGroup = New System.Windows.Forms.RadioButton
        Me.IList1 = New System.Windows.Forms.ImageList
        '
        'lblDisplay
        '
        Me.lblDisplay.Location = New System.Drawing.Point(2, 250)
        Me.lblDisplay.Size = New System.Drawing.Size(236, 20)
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lst2
        '
        Me.lst2.Location = New System.Drawing.Point(137, 87)
        Me.lst2.Size = New System.Drawing.Size(100, 156)
        '
        'lst1
        '
        Me.lst1.Location = New System.Drawing.Point(-1, 87)
        Me.lst1.Size = New System.Drawing.Size(100, 156)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(139, 65)
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.Text = "Hide"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 65)
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.Text = "Show"
        '
        'cbProperty1
        '
        Me.cbProperty1.Location = New System.Drawing.Point(-1, 37)
        Me.cbProperty1.Size = New System.Drawing.Size(240, 22)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-15, 33)
        Me.Panel1.Size = New System.Drawing.Size(270, 3)
        '
        'rbutUnit
        '
        Me.rbutUnit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.rbutUnit.Location = New System.Drawing.Point(193, 8)
        Me.rbutUnit.Size = New System.Drawing.Size(44, 20)
        Me.rbutUnit.Text = "Unit"
        '
        'rButProperty
        '
        Me.rButProperty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.rButProperty.Location = New System.Drawing.Point(125, 8)
        Me.rButProperty.Size = New System.Drawing.Size(64, 20)
        Me.rButProperty.Text = "Property"
        '
        'rbutFormula
        '
        Me.rbutFormula.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.rbutFormula.Location = New System.Drawing.Point(57, 8)
        Me.rbutFormula.Size = New System.Drawing.Size(64, 20)
        Me.rbutFormula.Text = "Formula"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Help"
        '
        'rbutGroup
        '
        Me.rbutGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.rbutGroup.Location = New System.Drawing.Point(-1, 8)
        Me.rbutGroup.Size = New System.Drawing.Size(54, 20)
        Me.rbutGroup.Text = "Group"
        '
        'IList1
        '
        Me.IList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.IList1.ImageSize = New System.Drawing.Size(38, 20)
        '
        'frmoption
        '
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.lst1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbProperty1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rbutUnit)
        Me.Controls.Add(Me.rButProperty)
        Me.Controls.Add(Me.rbutFormula)
        Me.Controls.Add(Me.rbutGroup)
        Me.Controls.Add(Me.lblDisplay)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Options  - EngCalc"

    End Sub
#End Region

End Class
