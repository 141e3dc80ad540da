Partial Class FrmMultiValues
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblValues7 As System.Windows.Forms.Label
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents lblValues4 As System.Windows.Forms.Label
    Friend WithEvents lblValues5 As System.Windows.Forms.Label
    Friend WithEvents lblValues6 As System.Windows.Forms.Label
    Friend WithEvents cbval0 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval6 As System.Windows.Forms.ComboBox
    Friend WithEvents LblTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    Friend WithEvents cbval11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues9 As System.Windows.Forms.Label
    Friend WithEvents lblValues14 As System.Windows.Forms.Label
    Friend WithEvents cbval7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval9 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues10 As System.Windows.Forms.Label
    Friend WithEvents lblValues11 As System.Windows.Forms.Label
    Friend WithEvents lblValues12 As System.Windows.Forms.Label
    Friend WithEvents cbval12 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval13 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues8 As System.Windows.Forms.Label
    Friend WithEvents lblValues13 As System.Windows.Forms.Label
    Friend WithEvents lblValues16 As System.Windows.Forms.Label
    Friend WithEvents cbval14 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval16 As System.Windows.Forms.ComboBox
    Friend WithEvents cbval17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues17 As System.Windows.Forms.Label
    Friend WithEvents lblValues18 As System.Windows.Forms.Label
    Friend WithEvents cbval15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues15 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

    End Sub

End Class
