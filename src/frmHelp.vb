''' <summary>
''' Shows the program's help, the text resource Help.txt: its contents first, then one section a
''' topic, each starting with a line "[key] Title". The topic is the one strformName names when a
''' caller set it before opening the help ("a" calculator screens, "d" new, "k" register); the help
''' opens at that section with its title in LblTitle, else at the contents.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    ' Where the topic's section starts in txtHelp; 0 is the contents.
    Private topicStart As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        FitScreen(Me)
        LoadHelp()
    End Sub

    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.txtHelp = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.LblTitle.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.Navy
        Me.LblTitle.Location = New System.Drawing.Point(4, 2)
        Me.LblTitle.Size = New System.Drawing.Size(232, 20)
        Me.txtHelp.Location = New System.Drawing.Point(2, 24)
        Me.txtHelp.Size = New System.Drawing.Size(236, 238)
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnClose.Location = New System.Drawing.Point(84, 266)
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.Text = "Close"
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.btnClose)
        Me.MinimizeBox = False
        Me.Text = "Help - EngCalc"
    End Sub

    ' Reads Help.txt, drops the "[key] " marks from the shown text and finds the topic's section.
    Private Sub LoadHelp()
        Dim srd As New System.IO.StreamReader(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("EngCalc.Help.txt"))
        Dim shown As New System.Text.StringBuilder
        Dim line As String = srd.ReadLine()
        LblTitle.Text = line
        While Not line Is Nothing
            If line.StartsWith("[") And InStr(line, "] ") > 0 Then
                Dim key As String = line.Substring(1, InStr(line, "] ") - 2)
                line = line.Substring(InStr(line, "] ") + 1)
                shown.Append(vbCrLf)
                If key = strformName Then
                    topicStart = shown.Length
                    LblTitle.Text = line
                End If
            End If
            shown.Append(line & vbCrLf)
            line = srd.ReadLine()
        End While
        srd.Close()
        txtHelp.Text = shown.ToString()
    End Sub

    ' Scrolling to the end first brings the topic's first line to the top when scrolling back.
    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHelp.Select(txtHelp.TextLength, 0)
        txtHelp.ScrollToCaret()
        txtHelp.Select(topicStart, 0)
        txtHelp.ScrollToCaret()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
