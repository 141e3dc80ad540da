' Stand-in for the device's soft keyboard (Microsoft.WindowsCE.Forms.InputPanel): there is no soft
' keyboard here, so it only keeps Enabled and raises EnabledChanged when it changes.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Private _enabled As Boolean
        Public Event EnabledChanged As EventHandler

        Public Property Enabled() As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                If value <> _enabled Then
                    _enabled = value
                    RaiseEvent EnabledChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property
    End Class

End Namespace
