' Stand-in for one member of Mono's Visual Basic run-time library, compiled in only where the build is not on Windows.
' Under Mono, Network.UploadFile with showUI True always throws NullReferenceException: its progress dialog
' sets a label's text before the label exists. My.Computer.Network here hands each upload on to Mono's own
' UploadFile with showUI False.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly UploadNetwork As New MonoNetwork

        Public Shadows ReadOnly Property Network As MonoNetwork
            Get
                Return UploadNetwork
            End Get
        End Property
    End Class

    Friend Class MonoNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub UploadFile(sourceFileName As String, address As String, userName As String, password As String,
                                      showUI As Boolean, connectionTimeout As Integer, onUserCancel As FileIO.UICancelOption)
            MyBase.UploadFile(sourceFileName, address, userName, password, False, connectionTimeout, onUserCancel)
        End Sub
    End Class
End Namespace
