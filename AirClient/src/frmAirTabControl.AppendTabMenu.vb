Partial Public Class frmAirTabControl
    ''' <summary>No split container holds the page; its hosts then draw their own border.</summary>
    Friend splitContainer As SplitContainer
    Private mAppendTabMenu As quameVik.Components.tbContextMenuStrip

    ''' <summary>The device's tools to open once mirroring is closed: the input method or mirroring.</summary>
    Public ReadOnly Property AppendTabMenu As quameVik.Components.tbContextMenuStrip
        Get
            If mAppendTabMenu Is Nothing Then
                mAppendTabMenu = New quameVik.Components.tbContextMenuStrip()
                mAppendTabMenu.Items.Add(AirTabControlButtonType.AirIME.ToString(), Nothing, Sub() ShowAirIme())
                mAppendTabMenu.Items.Add(AirTabControlButtonType.AirMirror.ToString(), Nothing, Sub() ShowAirMirror())
            End If
            Return mAppendTabMenu
        End Get
    End Property
End Class
