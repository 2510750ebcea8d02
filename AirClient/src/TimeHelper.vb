' Turns arrival timestamps into display text in the current culture. FormatDate picks a relative
' label for recent dates, and the other two functions give fixed longer forms. Relative words and
' day names come from frmWeb.mDict, and the culture is read once and then cached for later calls.
Imports System.Globalization

Public Class TimeHelper
    Public Shared Function FormatDate(ByVal dtArrive As DateTime) As String
		' Checks run from newest to oldest, so each branch only sees dates older than the one
		' before it, and a future date counts as Today.
		If dtArrive >= Date.Today Then
			Return frmWeb.mDict.Item("Today")
		ElseIf dtArrive >= Date.Today.AddDays(-1) Then
			Return frmWeb.mDict.Item("Yesterday")
		ElseIf dtArrive >= Date.Today.AddDays(-6) Then

			' Only dates two to six days back reach this point; on a Friday, for example, a
			' Tuesday timestamp shows the Tuesday entry.
			Select Case dtArrive.DayOfWeek

				Case DayOfWeek.Sunday
					Return frmWeb.mDict.Item("Sunday")

				Case DayOfWeek.Monday
					Return frmWeb.mDict.Item("Monday")

				Case DayOfWeek.Tuesday

					Return frmWeb.mDict.Item("Tuesday")

				Case DayOfWeek.Wednesday

					Return frmWeb.mDict.Item("Wednesday")
				Case DayOfWeek.Thursday

					Return frmWeb.mDict.Item("Thursday")
				Case DayOfWeek.Friday

					Return frmWeb.mDict.Item("Friday")
				Case DayOfWeek.Saturday

					Return frmWeb.mDict.Item("Saturday")

				Case Else
					Return String.Empty
			End Select

		ElseIf dtArrive >= Date.Today.AddYears(-1) Then
			Return dtArrive.ToString("MMM d", CurrentCultureInfo)
		Else
			Return dtArrive.ToString("d", CurrentCultureInfo)
		End If
	End Function

    Public Shared Function FormatNotifyDetailDate(ByVal dtArrive As DateTime) As String
        Return dtArrive.ToString("dddd, d. MMM. yyyy", CurrentCultureInfo)
    End Function

    Public Shared Function FormatFullDate(ByVal dtArrive As DateTime) As String
        Return dtArrive.ToString("G", CurrentCultureInfo)
    End Function

    ''' <summary>
    ''' The first read fixes the culture, so later changes to CurrentCulture do not show up here.
    ''' </summary>
    Private Shared ReadOnly Property CurrentCultureInfo As CultureInfo
        Get
            Dim result As CultureInfo = mCurrentCultureInfo
            If result Is Nothing Then
                result = CultureInfo.CurrentCulture
                mCurrentCultureInfo = result
            End If
            Return result
        End Get
    End Property

    Private Shared mCurrentCultureInfo As CultureInfo = Nothing
End Class
