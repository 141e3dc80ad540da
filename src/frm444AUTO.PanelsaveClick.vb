' Wires the Panelsave click to a handler with an empty body, so clicking that panel does nothing.
#Region "02 Click Events"

Imports System
Imports System.Convert
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frm444AUTO : Inherits System.Windows.Forms.Form

#Region "A panel Click"

    Private Sub Panelsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Panelsave.Click
    End Sub

#End Region

End Class
#End Region
