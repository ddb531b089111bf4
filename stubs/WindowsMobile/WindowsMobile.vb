' Stand-in for the Windows Mobile device SDK (Microsoft.WindowsMobile.Status and
' Microsoft.WindowsCE.Forms): only the two members that the program reads, taken from this machine.

Namespace Microsoft.WindowsMobile.Status
    Public Class SystemState
        ''' <summary>The device owner's name: here the user that runs the program.</summary>
        Public Shared ReadOnly Property OwnerName() As String
            Get
                Return System.Environment.UserName
            End Get
        End Property
    End Class
End Namespace

Namespace Microsoft.WindowsCE.Forms
    Public Class SystemSettings
        ''' <summary>Angle90 when the primary screen is wider than it is high, else Angle0.</summary>
        Public Shared ReadOnly Property ScreenOrientation() As System.Windows.Forms.ScreenOrientation
            Get
                Dim bounds As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.Bounds
                If bounds.Width > bounds.Height Then
                    Return System.Windows.Forms.ScreenOrientation.Angle90
                End If
                Return System.Windows.Forms.ScreenOrientation.Angle0
            End Get
        End Property
    End Class
End Namespace
