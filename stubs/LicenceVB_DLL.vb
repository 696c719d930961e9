' Stand-in for the maker's licence library LicenceVB_DLL (cRunEncryption, cLicenceServer), outside
' code that can't be had. Its licence server always refuses: no licence is ever granted here.
Option Strict Off
Option Explicit On

Imports System.IO

Namespace Global.LicenceVB_DLL

    ''' <summary>
    ''' Reads the licence file named by FilePath. The stand-in holds no cipher: it returns the
    ''' file's text as it stands.
    ''' </summary>
    Public Class cRunEncryption

        Public Property FilePath As String

        Public Function RunDecrypt() As String
            If FilePath = "" OrElse Not File.Exists(FilePath) Then Return ""
            Return File.ReadAllText(FilePath)
        End Function

    End Class

    ''' <summary>
    ''' The licence server client: asks for a licence for a computer and gives it back. The
    ''' stand-in has no server to ask, so every request is refused and nothing is held to drop.
    ''' </summary>
    Public Class cLicenceServer

        Public Property PathToEncryptedFile As String
        Public Property ComputerName As String
        Public Property FileString As String

        ''' <summary>Why the last request was refused.</summary>
        Public ReadOnly Property Message As String = ""

        ''' <summary>The user a granted licence names; empty, as none is granted.</summary>
        Public ReadOnly Property UserName As String = ""

        Public Function RequestLicence() As Boolean
            _Message = "The licence server refused a licence for computer " & ComputerName & "." & vbNewLine &
                       "This build has no licence server: the program cannot be used."
            Return False
        End Function

        Public Sub DropLicence()
            ' No licence is ever granted, so there is none to give back.
        End Sub

    End Class

End Namespace
