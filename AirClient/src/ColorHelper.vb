Imports System.Drawing.Drawing2D

''' <summary>
''' Shared palette and background tile cache for the whole app. Every member is shared and can be
''' reassigned, so a new colour is seen by every later reader, while tiles already cached keep the
''' colours they were built with.
''' </summary>
Public Class ColorHelper

	' The background color of the airdroid.
	Public Shared BackgroupColor As Color
	' The back color of airdroid cloud.
	Public Shared AirCloudBackColor As Color

	' The back color of the focus view.
	Public Shared FocusBackgroupColor As Color
	' The text color for button.
	Public Shared ButtonWhiteTextColor As Color
	' The seperate color for most of form.
	Public Shared SeparateColor As Color
	' The imageview outline color.
	Public Shared ImageOutline As Color
	' The row background color of the group row.
	Public Shared GroupRowBackgroupColor As Color
	' The background color of the airdroid mirror.
	Public Shared AirMirrorBackgroupColor As Color
	' The loading text color of the airdroid mirror.
	Public Shared AirMirrorLoadingTextColor As Color
	' The floating text color in the focused background.
	Public Shared FloatingFoucsTextColor As Color
	' The text color of text edtior title.
	Public Shared TextEditorTitleColor As Color
	' The text color of checkbox.
	Public Shared CheckboxDisabletextColor As Color
	' The color of the CheckboxEnableTextColor. 
	Public Shared CheckboxEnableTextColor As Color
	' The background color of the floating panel.
	Public Shared FloatingBackColor As Color
	' The text color in the airdroid.
	Public Shared TextColor As Color
	' The color for the login text.
	Public Shared LoginTextColor As Color
	' The color for the login title color.
	Public Shared LoginTitleColor As Color
	' The background color of the device listview.
	Public Shared DeviceListViewBackColor As Color
	' Business (File)
	Public Shared BusinessFileBg As Color
	Public Shared BusinessDisableTextColor As Color
	Public Shared BusinessLogin As Color
	Public Shared BusinessLoginActiveLink As Color
	Public Shared BusinessCheckboxTextColor As Color
	Public Shared BusinessTipTextColor As Color
	Public Shared FileTransferListNodeProcessBgColor As Color
	Public Shared FileTransferListNodeProcessColor As Color
	Public Shared USBDebugGuideBackColor As Color
	Public Shared AirMirrorSubButtonTextColor As Color
	Public Shared NearbySearchingTextColor As Color
	Public Shared AirSOSTextColor As Color
	Public Shared NearbyTransferListNameTextColor As Color
	Public Shared NearbyTransferListSizeTextColor As Color
	Public Shared DataGridViewTextColor As Color
	' The background color of the Business push file control
	Public Shared BusinessPushFileComponentBg As Color
	Public Shared BusinessPushFileButtonTextColor As Color
	Public Shared BusinessPushFileResultSeperatorColor As Color
	Public Shared USBDebugGuideTitleTextColor As Color
	Public Shared USBDebugGuideSubTitleTextColor As Color
	Public Shared AirImeUSBTextColor As Color

	Public Shared AirCloudVideoLinkColor As Color
	Public Shared AirMirrorViewSettingLink As Color
	Public Shared PhoneDataAuthLinkColor As Color
	Public Shared ImageViewRetryLinkColor As Color
	Public Shared FloatingBgColor As Color
	Public Shared FileManagementStatePanelBg As Color

	Public Shared HomePageToolPanelBg As Color

	Public Shared ShareCodeFocusedColor As Color

	Public Shared BusinessGroupDeviceCountTextColor As Color
	Public Shared BusinessRemarkTextColor As Color
	Public Shared BusinessLowBatteryColor As Color
	Public Shared BusinessMidBatteryColor As Color
	Public Shared BusinessHighBatteryColor As Color
	Public Shared BusinessPushFileBgColor As Color
	Public Shared BusinessPushFileTaskStatusTextColor As Color
	Public Shared BusinessPushFileFailedTextColor As Color
	Public Shared BusinessPushFileWarningTextColor As Color
	Public Shared BusinessPushFileSuccessTextColor As Color
	Public Shared BusinessPushDeleteTaskTextColor As Color
	Public Shared BusinessSeparatorBgColor As Color
	Public Shared BusinessButtonDisableTextColor As Color

	' Remote Support
	Public Shared RemoteSupportVoipConnectingBgColor As Color
	Public Shared RemoteSupportVoipBgColor As Color
	Public Shared RemoteSupportTextColor As Color
	Public Shared RemoteSupportEnterShareCodeTitleTextColor As Color
	Public Shared RemoteSupportTipTextColor As Color

	''' <summary>
	''' Tile cache: the outer key is the background and separator colour pair and the inner key is
	''' the anchor value. Entries are never removed, so it holds one bitmap per distinct key for the
	''' life of the process. Color keys use Color equality, which compares more than the ARGB value,
	''' so Color.Black and Color.FromArgb(0, 0, 0) are different keys.
	''' </summary>
	Public Shared DicBackgroupImage As Dictionary(Of Tuple(Of Color, Color), Dictionary(Of AnchorStyles, Image))


	Public Shared AirMirrorHintTextColor As Color
	Public Shared SpellErrorTextBackColor As Color
	Public Shared FormSeperator As Color
	Public Shared TextBoxUnderlineColor As Color
	Public Shared DialPadNumberTextColor As Color
	Public Shared DialPadLetterTextColor As Color
	Public Shared DialPadCallHistoryTextColor As Color
	Public Shared DialPadSelectedBgColor As Color

	' SD tip message.
	Public Shared ExtSDTipTextColor As Color

	''' <summary>
	''' Runs once, before the first use of any shared member, so every colour and the cache exist
	''' before any tile is requested.
	''' </summary>
	Shared Sub New()

		SeparateColor = Color.FromArgb(210, 210, 210)
		ImageOutline = Color.FromArgb(210, 216, 211)

		GroupRowBackgroupColor = Color.FromArgb(250, 250, 250)

		BackgroupColor = Color.FromArgb(250, 250, 250)

		AirCloudBackColor = Color.FromArgb(255, 255, 255)

		FocusBackgroupColor = Color.FromArgb(225, 225, 225)

		ButtonWhiteTextColor = Color.FromArgb(255, 255, 255)

		FloatingFoucsTextColor = Color.FromArgb(143, 143, 143)

		TextEditorTitleColor = Color.FromArgb(149, 149, 149)

		CheckboxDisabletextColor = Color.FromArgb(155, 155, 155)
		CheckboxEnableTextColor = Color.Black

		FloatingBackColor = Color.FromArgb(250, 250, 250)

		AirMirrorBackgroupColor = Color.FromArgb(254, 254, 254)
		AirMirrorLoadingTextColor = Color.FromArgb(240, 240, 240)

		TextColor = Color.Black
		LoginTextColor = Color.FromArgb(159, 159, 159)
		LoginTitleColor = Color.FromArgb(70, 70, 70)

		DeviceListViewBackColor = Color.White

		BusinessFileBg = Color.FromArgb(246, 246, 246)
		BusinessDisableTextColor = Color.FromArgb(205, 205, 205)
		BusinessLogin = Color.FromArgb(193, 193, 193)
		BusinessLoginActiveLink = Color.FromArgb(19, 149, 241)
		BusinessCheckboxTextColor = Color.FromArgb(153, 153, 153)
		BusinessTipTextColor = Color.FromArgb(109, 113, 119)
		BusinessRemarkTextColor = Color.FromArgb(164, 164, 164)

		FileTransferListNodeProcessBgColor = Color.FromArgb(216, 244, 223)
		FileTransferListNodeProcessColor = Color.FromArgb(43, 188, 78)

		USBDebugGuideBackColor = Color.FromArgb(243, 243, 243)
		AirMirrorSubButtonTextColor = Color.FromArgb(84, 84, 84)
		NearbySearchingTextColor = Color.FromArgb(85, 85, 85)
		AirSOSTextColor = Color.FromArgb(115, 115, 115)

		NearbyTransferListNameTextColor = Color.FromArgb(64, 64, 64)
		NearbyTransferListSizeTextColor = Color.FromArgb(128, 128, 128)
		DataGridViewTextColor = Color.Black

		BusinessPushFileComponentBg = Color.FromArgb(248, 248, 248)
		BusinessPushFileButtonTextColor = Color.FromArgb(85, 161, 237)
		BusinessPushFileResultSeperatorColor = Color.FromArgb(255, 255, 255)

		' Push file
		BusinessPushFileBgColor = Color.FromArgb(247, 248, 250)
		BusinessPushFileTaskStatusTextColor = Color.FromArgb(135, 135, 135)
		BusinessPushFileFailedTextColor = Color.FromArgb(245, 108, 107)
		BusinessPushFileWarningTextColor = Color.FromArgb(255, 144, 0)
		BusinessPushFileSuccessTextColor = Color.FromArgb(60, 172, 87)
		BusinessPushDeleteTaskTextColor = Color.FromArgb(244, 51, 60)

		BusinessSeparatorBgColor = Color.FromArgb(216, 216, 216)
		BusinessButtonDisableTextColor = Color.FromArgb(170, 170, 170)

		RemoteSupportVoipConnectingBgColor = Color.FromArgb(236, 236, 236)
		RemoteSupportVoipBgColor = Color.FromArgb(229, 244, 255)
		RemoteSupportTextColor = Color.FromArgb(12, 145, 239)
		RemoteSupportEnterShareCodeTitleTextColor = Color.FromArgb(91, 95, 102)
		RemoteSupportTipTextColor = Color.FromArgb(109, 109, 109)
		BusinessLowBatteryColor = Color.FromArgb(239, 95, 95)
		BusinessMidBatteryColor = Color.FromArgb(225, 180, 82)
		BusinessHighBatteryColor = Color.FromArgb(106, 218, 132)



		USBDebugGuideTitleTextColor = Color.FromArgb(74, 74, 74)
		USBDebugGuideSubTitleTextColor = Color.FromArgb(100, 100, 100)
		AirImeUSBTextColor = Color.FromArgb(85, 160, 236)

		AirCloudVideoLinkColor = Color.FromArgb(38, 122, 216)
		AirMirrorViewSettingLink = Color.FromArgb(23, 119, 255)

		PhoneDataAuthLinkColor = Color.FromArgb(8, 124, 255)
		ImageViewRetryLinkColor = Color.FromArgb(55, 163, 255)
		FloatingBgColor = Color.FromArgb(66, 198, 98)
		FileManagementStatePanelBg = Color.FromArgb(171, 171, 171)
		HomePageToolPanelBg = Color.FromArgb(246, 246, 246)
		ShareCodeFocusedColor = Color.FromArgb(89, 198, 98)

		AirMirrorHintTextColor = Color.FromArgb(77, 76, 90)

		SpellErrorTextBackColor = Color.FromArgb(206, 0, 0)

		TextBoxUnderlineColor = Color.FromArgb(67, 197, 99)
		FormSeperator = Color.FromArgb(222, 222, 222)

		DialPadNumberTextColor = Color.FromArgb(69, 79, 97)
		DialPadLetterTextColor = Color.FromArgb(135, 141, 155)
		DialPadCallHistoryTextColor = Color.FromArgb(164, 168, 178)
		DialPadSelectedBgColor = Color.FromArgb(241, 242, 243)
		ExtSDTipTextColor = Color.FromArgb(255, 148, 36)
		BusinessGroupDeviceCountTextColor = Color.FromArgb(171, 171, 171)
		DicBackgroupImage = New Dictionary(Of Tuple(Of Color, Color), Dictionary(Of AnchorStyles, Image))()
	End Sub

	''' <summary>
	''' Gets the background image by the specified color & the anchor style.
	''' </summary>
	''' <param name="backColor">The background color.</param>
	''' <param name="separateColor">The color of the seperate color.</param>
	''' <param name="ancho">The anchor style. (BOTTOM | RIGHT)</param>
	''' <returns>The background image.</returns>
	Public Shared Function GetBackgroupImage(backColor As Color, separateColor As Color, ancho As AnchorStyles) As Image
		' Builds a tile only when this background, separator colour and anchor are not cached yet.
		' Otherwise the tile already stored is returned as is.
		Dim key = Tuple.Create(backColor, separateColor)
		If Not DicBackgroupImage.ContainsKey(key) OrElse Not DicBackgroupImage(key).ContainsKey(ancho) Then
			' A 2 by 2 pixel tile.
			Dim bmp As Bitmap = New Bitmap(2, 2)
			Dim g As Graphics = Graphics.FromImage(bmp)

			' The background is painted first, so the separator lines drawn below overwrite it on
			' the pixels they share.
			Using backPen As New Pen(backColor), separatePen As New Pen(separateColor)
				g.DrawLine(backPen, 0, 0, 0, 1)
				g.DrawLine(backPen, 0, 0, 1, 0)

				' Anchor is a flag set, and only the Bottom and Right bits change the drawing. Other
				' bits such as Top or Left draw nothing extra but still make a separate cache entry,
				' so Bottom Or Left is cached apart from Bottom.
				If (ancho And AnchorStyles.Bottom) = AnchorStyles.Bottom Then
					g.DrawLine(separatePen, 0, 1, 1, 1)
				End If

				If (ancho And AnchorStyles.Right) = AnchorStyles.Right Then
					g.DrawLine(separatePen, 1, 0, 1, 1)
				End If
			End Using

			' Only the Graphics is released here. The bitmap itself lives on in the cache.
			g.Dispose()
			' The outer entry can already exist when only this anchor was missing, and Add throws
			' on a duplicate key, so the entry is created only when absent.
			If Not DicBackgroupImage.ContainsKey(key) Then
				DicBackgroupImage.Add(key, New Dictionary(Of AnchorStyles, Image)())
			End If

			If Not DicBackgroupImage(key).ContainsKey(ancho) Then
				DicBackgroupImage(key).Add(ancho, bmp)
			End If
		End If

		' The same cached instance goes to every caller, so disposing it or drawing on it affects
		' every other user of that tile.
		Return DicBackgroupImage(key)(ancho)
	End Function

	''' <summary>
	''' Uses whatever SeparateColor holds at call time.
	''' </summary>
	Public Shared Function GetBackgroupImage(backColor As Color, ancho As AnchorStyles) As Image
		Return GetBackgroupImage(backColor, SeparateColor, ancho)
	End Function

	''' <summary>
	''' Declared without a return type, so this returns Object, and under Option Strict On callers
	''' need a cast to Image. The same holds for the overloads below.
	''' </summary>
	Public Shared Function GetBackgroupImage(ancho As AnchorStyles)
		Return GetBackgroupImage(BackgroupColor, SeparateColor, ancho)
	End Function

	''' <summary>
	''' Same tile scheme, with FocusBackgroupColor as the background.
	''' </summary>
	Public Shared Function GetFocusBackgroupImage(ancho As AnchorStyles)
		Return GetBackgroupImage(FocusBackgroupColor, SeparateColor, ancho)
	End Function

	''' <summary>
	''' Overloads without an anchor use Right Or Bottom, which draws both separator edges.
	''' </summary>
	Public Shared Function GetBackgroupImage()
		Return GetBackgroupImage(BackgroupColor, SeparateColor, AnchorStyles.Right Or AnchorStyles.Bottom)
	End Function
	Public Shared Function GetBackgroupImage(backColor As Color, seperateColor As Color)
		Return GetBackgroupImage(backColor, seperateColor, AnchorStyles.Right Or AnchorStyles.Bottom)
	End Function

	Public Shared Function GetBackgroupImage(seperateColor As Color)
		Return GetBackgroupImage(BackgroupColor, seperateColor, AnchorStyles.Right Or AnchorStyles.Bottom)
	End Function


	Public Shared Function GetFocusBackgroupImage()
		Return GetBackgroupImage(FocusBackgroupColor, SeparateColor, AnchorStyles.Right Or AnchorStyles.Bottom)
	End Function
	Public Shared Function GetFocusBackgroupImage(seperateColor As Color)
		Return GetBackgroupImage(FocusBackgroupColor, seperateColor, AnchorStyles.Right Or AnchorStyles.Bottom)
	End Function
End Class
