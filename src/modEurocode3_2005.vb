' Startup routine that runs the licence check, ends the program if it fails, and otherwise passes
' user and licence details to frmMain.
Imports System.IO
Module modEurocode3_2005

    Sub Main()

        Dim returnCheck As Boolean = False
        Call SecurityCheck(returnCheck)

        If returnCheck = True Then

            frmMain.RegisteredUser = RegisteredUser

            If File.Exists(LicenceDataFileName) Then
                frmMain.Client = Client
                frmMain.LicenceDataFile = LicenceDataFileName
            End If

        Else
            End
        End If

    End Sub

End Module
