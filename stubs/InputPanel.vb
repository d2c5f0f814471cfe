' Stand-in for the handheld's on-screen keyboard (Microsoft.WindowsCE.Forms.InputPanel), a device
' this machine does not have. It only keeps Enabled and raises EnabledChanged when it changes.
Namespace Global.Microsoft.WindowsCE.Forms
    Public Class InputPanel
        Private m_Enabled As Boolean

        Public Event EnabledChanged As EventHandler

        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                If m_Enabled <> value Then
                    m_Enabled = value
                    RaiseEvent EnabledChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property
    End Class
End Namespace
