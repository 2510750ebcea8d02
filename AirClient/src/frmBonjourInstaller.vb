Imports System.IO
Imports System.Threading

''' <summary>
''' Runs the Bonjour installer that ships beside the program and waits for it; when it ends, or
''' cannot start, the window closes and OnBonjourInstallerExited is raised.
''' </summary>
Public Class frmBonjourInstaller

    Public Event OnBonjourInstallerExited(sender As Object, e As EventArgs)

    Public Sub StartInstalling()
        Dim th As New Thread(AddressOf RunInstaller)
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub RunInstaller()
        Try
            Dim strMsi As String = Path.Combine(Folder.AppFolder, "Bonjour.msi")
            Process.Start("msiexec", String.Format("/i ""{0}"" /passive", strMsi)).WaitForExit()
        Catch ex As Exception
            Logger.WriteLine(ex)
        End Try
        Me.BeginInvoke(Sub()
                           Me.Close()
                           RaiseEvent OnBonjourInstallerExited(Me, EventArgs.Empty)
                       End Sub)
    End Sub

End Class
