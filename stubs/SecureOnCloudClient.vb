' Stand-in for the maker's Secure On Cloud licence client (SecureOnCloudClient.SOCClient), outside
' code that can't be had. It is never registered, so it has nothing to give back.
Option Strict Off
Option Explicit On

Namespace Global.SecureOnCloudClient

    Public Class SOCClient

        Public Sub Unregister()
            ' Nothing was registered with the cloud service, so nothing is released.
        End Sub

    End Class

End Namespace
