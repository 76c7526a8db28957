' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the Windows CE soft keyboard: a device this
' machine lacks. It keeps Enabled and raises EnabledChanged when Enabled changes, as the device does
' when the keyboard opens or closes.
Namespace Global.Microsoft.WindowsCE.Forms

    Public Class InputPanel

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
