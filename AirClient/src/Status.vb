''' <summary>
''' The adb tool of this PC (AirSetting.AdbPath) and what it tells of the first phone on USB.
''' </summary>
Public NotInheritable Class Status
    ''' <summary>The first phone on USB answers to su.</summary>
    Public Shared ReadOnly Property Root As Boolean
        Get
            Dim dev = UsbDeviceDetector.GetInstance().AdbDevices.Values.FirstOrDefault()
            Return dev IsNot Nothing AndAlso ADB.Execute(dev.ID, "shell which su").Trim().Length > 0
        End Get
    End Property

    Public NotInheritable Class ADB
        ''' <summary>Runs adb for the phone and gives back what it wrote; "Error: …" when adb cannot run.</summary>
        Public Shared Function Execute(id As String, args As String) As String
            Dim psi As New ProcessStartInfo(AirSetting.AdbPath, $"-s {id} {args}") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
            Try
                Using p = Process.Start(psi)
                    Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    Return output
                End Using
            Catch ex As ComponentModel.Win32Exception
                Return "Error: " & ex.Message
            End Try
        End Function
    End Class
End Class
