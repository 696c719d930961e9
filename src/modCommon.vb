Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' The licence check that Main (modEurocode3_2005) runs before the program may be used, and what
''' it hands on to the main window.
''' </summary>
Module modCommon

    'The name the licence is registered to; set only when a licence is granted
    Public RegisteredUser As String = ""

    'Client of the older Secure On Cloud licence system
    Public Client As SecureOnCloudClient.SOCClient

    ''' <summary>The licence data file of the older Secure On Cloud system, beside the program.</summary>
    Public ReadOnly Property LicenceDataFileName As String
        Get
            Return My.Application.Info.DirectoryPath & "\SOCLicence.dat"
        End Get
    End Property

    Public Sub SecurityCheck(ByRef ok As Boolean)
        '------------------------------------------------------------------------------------------
        'Purpose: Asks the licence server for a licence for this computer
        'Outputs: ok is True only when the server grants one; otherwise the user is told why
        '------------------------------------------------------------------------------------------
        ok = False

        Dim iLic As New LicenceVB_DLL.cLicenceServer
        iLic.ComputerName = System.Environment.MachineName.ToString

        Dim iFile As String = GetEncrytedFilePath()
        If Not IsNothing(iFile) Then
            Dim iRunDecrypt As New LicenceVB_DLL.cRunEncryption
            iRunDecrypt.FilePath = iFile
            iLic.PathToEncryptedFile = iFile
            iLic.FileString = CStr(iRunDecrypt.RunDecrypt())
        End If

        If iLic.RequestLicence() Then
            RegisteredUser = iLic.UserName
            ok = True
        Else
            MessageBox.Show(iLic.Message, "Licence", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

    End Sub

    ''' <summary>
    ''' The encrypted licence file that the first line of LicenceDB.txt names, or Nothing when
    ''' LicenceDB.txt or that file is missing.
    ''' </summary>
    Public Function GetEncrytedFilePath() As String
        If Not File.Exists("LicenceDB.txt") Then Return Nothing
        Dim iFile As String = File.ReadAllLines("LicenceDB.txt").FirstOrDefault()
        If String.IsNullOrEmpty(iFile) OrElse Not File.Exists(iFile.Trim()) Then Return Nothing
        Return iFile.Trim()
    End Function

End Module
