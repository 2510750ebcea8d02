' Shows a phone's contacts: one read-only list per device in pnlGroups, a search box and a group
' filter that hide rows, and a browser pane that renders the selected contact as HTML. Choosing a
' device makes its list visible and starts LoadContact, which reads contacts on a background
' thread. The device's OnLoadComplete then marshals LoadContactList onto the UI thread, which
' fills the list, filters it and finally calls ShowSelectDevice. ShowSelectDevice picks a
' ViewStyle for SwitchView, which shows only the panels tied to that style and records it in
' mViewStyleNow. The contact page's buttons call back through the browser's NewMessage event,
' which opens a call or a new SMS for the chosen number. Load results, failures and additions are
' applied only while their device is still CurrentDevice.
Imports System.Text
Imports quameVik
Imports quameVik.Components
Imports quameVik.Android
Imports quameVik.CoreFoundation

Partial Public Class frmContacts : Inherits frmAirBase
    ''' <summary>
    ''' The contact last rendered by ShowContact; the Call button passes it, with the clicked
    ''' number, to the phone-call window.
    ''' </summary>
    Private mContact As CoreFoundation.Contact
    Private mIsAddRow As Boolean

    Private mDeviceControl As AirDeviceControl
    ''' <summary>
    ''' The ViewStyle last passed to SwitchView.
    ''' </summary>
    Private mViewStyleNow As ViewStyle
    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mPhoneDataAuth As frmPhoneDataAuth
    Private mRemotePhoneDataAuth As frmPhoneDataAuth
    Private mConnectFailed As frmConnectFailedGuide
    ''' <summary>
    ''' Created empty by InitDevices during control setup.
    ''' </summary>
    Private mDeviceLoadingState As Dictionary(Of String, Boolean)
    Private mTitle As AirModelTitle
    Private mPushTitle As frmPushReconnectTitle
    Private mTitleHeight As Integer
    Private mNotSupportedDevice As ucNotSupportDevice
    Private mNoDevice As ucNoBindingDevice
    Private mDicDeviceTbSearchText As Dictionary(Of String, String)
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer

    ''' <summary>
    ''' Page states. SwitchView gives the guidance control, loading picture, failure panel,
    ''' no-contacts panel, list panel and browser each to one or two of these, and every other style
    ''' hides all of them.
    ''' </summary>
    Private Enum ViewStyle
        None
        NoDevice
        SelectedDevice
        Loading
        LoadingFailure
        NoRow
        NoSelectedRow
        SelectedRow
        DeviceUpdate
        NotSupportedDevice
        NoPermission
        NoRemotePermission
    End Enum

    ''' <summary>
    ''' Both constructors run the designer setup before SetInterface, because SetInterface writes
    ''' texts into designer-made controls such as txtSearchContacts and lblNoRow.
    ''' </summary>
    Public Sub New(application As IApplication, iPhone As AndroidDevice)
        MyBase.New(application)
        InitializeComponent()
        SetInterface()
    End Sub

    Public Sub New(application As IApplication)
        MyBase.New(application)
        InitializeComponent()
        SetInterface()
    End Sub

    ''' <summary>
    ''' Runs once, when the page loads (tbBaseGuiForm), after InitializeComponent: it hooks btnRetry and
    ''' pnlGroups, which exist only once the designer code has run. The timing goes to the debug
    ''' log.
    ''' </summary>
    Protected Overrides Sub InitControls()
        Dim stopwatch As New Stopwatch
        stopwatch.Start()
        MyBase.InitControls()
        ' InitDevices runs first so the loading-state dictionary exists before the rest is set up;
        ' InitWebBrowser hooks the page callbacks before any contact HTML can be shown.
        InitDevices()
        InitFont()
        InitDeviceCount()
        InitDeviceSelectButton()
        InitWebBrowser()
        InirContactControl()
        SetTitleButton()

        ' Additions reported by the shared device collection lead to a full reload of the current
        ' device's list (see ContactContact_AddControlEvent).
        AddHandler CType(Me.Application.Devices, IContactsInterface).OnAddContact, AddressOf ContactContact_AddControlEvent
        AddHandler CType(Me.Application.Devices, IContactsInterface).OnAddGroup, AddressOf ContactControl_AddGroupEvent

        AddHandler btnRetry.SizeChanged, AddressOf btnRetry_SizeChanged
        ' Typing, choosing a filter entry and losing focus all end in
        ' TbSearchContact_TextChangedByTimer, so a single filter path serves all three.
        AddHandler txtSearchContacts.TextChangedByTimer, AddressOf TbSearchContact_TextChangedByTimer
        AddHandler btnFilter.Click, AddressOf btnFilter_Click
        AddHandler mnuFilter.OnSelectedChange, AddressOf OnFilterChange
        AddHandler pnlGroups.SizeChanged, AddressOf pnlSearch_SizeChanged
        stopwatch.Stop()

        writeDebug($"### frmContact  InitControls {stopwatch.ElapsedMilliseconds}")
    End Sub


    Private Sub InitFont()


    End Sub

    Private Sub InitDevices()
        mDeviceLoadingState = New Dictionary(Of String, Boolean)
    End Sub

    Private Sub InitDeviceCount()


    End Sub

    Private Sub InitDeviceSelectButton()
        ' Guarded so repeated setup keeps a single button and a single selection-change handler.
        If mDeviceSelectButton Is Nothing Then
            mDeviceSelectButton = New frmDeviceSelectButton(Me.Application)
            AddHandler mDeviceSelectButton.OnDeviceSelectedChange, AddressOf mDeviceSelectButton_OnDeviceSelectionChange
        End If

    End Sub

    Protected Overrides Sub SetInterface()
        MyBase.SetInterface()
        Dim stopwatch As New Stopwatch
        stopwatch.Start()
        ' Prompt and empty-state texts are looked up through I18N.
        Me.txtSearchContacts.PromptText = I18N.GetString("Search")
        Me.lblNoRow.Text = I18N.GetString("No Contacts")
        Me.lblNoSearch.Text = I18N.GetString("No Results Found")
        Me.UcGuidanceBindingDevice1.InitUcGuidanceBindingDeviceUI(SidebarItemType.Contacts)
        SetTitleLocation()
        stopwatch.Stop()
        writeDebug($"### frmContact  SetInterface {stopwatch.ElapsedMilliseconds}")
    End Sub

    Private Sub InitWebBrowser()
        SetContactsJsCallback()

        AddHandler GetAirViewWebBrowserEx.Resize, AddressOf wbsContact_Resize
        ' NewMessage carries the strings that the contact page's Call and Message buttons pass to
        ' window.external.NewMessage; wbChat_NewMessage handles them.
        AddHandler GetAirViewWebBrowserEx.NewMessage, AddressOf wbChat_NewMessage
    End Sub


    Private Sub wbsContact_Resize(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Builds the data that GetContactHtml serializes into the page's contact variable and also
    ''' reads back for the email, address and group rows. Nested lists hold plain dictionaries, so
    ''' they serialize as JSON arrays of objects.
    ''' </summary>
    Private Function GetContactJson(cont As CoreFoundation.Contact)

        Dim dicJson = New Dictionary(Of String, Object) From {
            {"first_name", cont.FirstName},
            {"last_name", cont.LastName},
            {"full_name", cont.FullName},
            {"photo", cont.Photo},
            {"nick_name", cont.NickName},
            {"note", cont.Note},
            {"title", cont.Title},
            {"name_suffix", cont.NameSuffix},
            {"phone_items", GetArrItemValue(cont.PhoneItems)},
            {"email_items", GetArrItemValue(cont.EmailItems)},
            {"groups", GetGroups(cont)},
            {"address_items", GetArrItemValue(cont.AddressItems)},
            {"pic_path", GetPicPath(cont)}
        }

        Return dicJson
    End Function

    ''' <summary>
    ''' Decodes the Base64 photo into an image and saves it as a PNG under a new unique temp name,
    ''' returning that path. With no photo, or bytes that give no image, the result is an empty
    ''' string. Each call writes a new file.
    ''' </summary>
    Private Function GetPicPath(cont As CoreFoundation.Contact) As String
        Dim strPath As String = ""

        If String.IsNullOrEmpty(cont.Photo) = False Then
            Dim img = ResHelper.ConvertByte2Picture(Convert.FromBase64String(cont.Photo))
            If img IsNot Nothing Then
                strPath = ResHelper.WriteImage2Temp(img, ResHelper.CreateTempResGuidName() + ".png")
            End If
        End If

        Return strPath
    End Function
    ''' <summary>
    ''' Builds one {group_id, name} entry per group, in the contact's order. A contact with no group
    ''' list gives an empty array, not null.
    ''' </summary>
    Private Function GetGroups(cont As CoreFoundation.Contact)
        Dim arrGroups As New List(Of Object)
        If cont.Groups IsNot Nothing Then
            For Each item As ContactGroup In cont.Groups
                Dim dicItemvalue As New Dictionary(Of String, Object)
                dicItemvalue.Add("group_id", item.GroupID)
                dicItemvalue.Add("name", item.name)
                arrGroups.Add(dicItemvalue)
            Next
        End If

        Return arrGroups
    End Function
    ''' <summary>
    ''' Phone and email items become {label, value}. A blank label is replaced by a type key ending
    ''' in _0: a PhoneItem with no label gives "phone_type_0", and any other item gives
    ''' "email_type_0".
    ''' </summary>
    Private Function GetArrItemValue(lstItems As List(Of ContactItem))
        Dim arrItemPhons As New List(Of Object)
        If lstItems IsNot Nothing Then
            For Each item As ContactItem In lstItems
                Dim label As String = item.Label
                If String.IsNullOrEmpty(label) Then
                    Dim StrType = "email_type"
                    If TypeOf (item) Is PhoneItem Then
                        StrType = "phone_type"
                    End If
                    label = StrType + "_0"
                End If

                Dim dicItemvalue As New Dictionary(Of String, Object)
                dicItemvalue.Add("label", label)
                dicItemvalue.Add("value", item.Value)
                arrItemPhons.Add(dicItemvalue)
            Next

        End If

        Return arrItemPhons
    End Function


    ''' <summary>
    ''' Address overload: copies label, region, city and country, and keeps the label as it is even
    ''' when blank.
    ''' </summary>
    Private Function GetArrItemValue(lstItems As List(Of AddressItem))
        Dim arrItemPhons As New List(Of Object)

        If lstItems IsNot Nothing Then
            For Each item As AddressItem In lstItems
                Dim dicItemvalue As New Dictionary(Of String, Object)
                dicItemvalue.Add("label", item.Label)
                dicItemvalue.Add("region", item.Region)
                dicItemvalue.Add("city", item.City)
                dicItemvalue.Add("country", item.Country)


                arrItemPhons.Add(dicItemvalue)

            Next

        End If

        Return arrItemPhons
    End Function


    ''' <summary>
    ''' The page's buttons send "Type=Call|Message=&lt;number&gt;" (the number to the phone's dial pad, in its
    ''' tool window) or "Type=SMS|Message=&lt;number&gt;" (a new message to it, on the Messages page).
    ''' </summary>
    Private Sub wbChat_NewMessage(sender As tbWebBrowser, strMessage As String)
        ' The number is parsed before the type is checked; a message of any other type is ignored.
        Dim strPhone As String = GetPhone(strMessage)
        If strMessage.StartsWith("Type=Call|") Then
            ' Opens the mirror window from the first home view in the main panel and hands it the
            ' shown contact and the clicked number.
            Me.Application.MainForm.pnlMainView.Controls.OfType(Of frmAirMirrorHome)().First().ShowAirMirror().ShowPhoneCall(mContact, strPhone)
        ElseIf strMessage.StartsWith("Type=SMS|") Then
            ' Checking the SMS tab switches the main window to the Messages page before the new
            ' message is opened there.
            Me.Application.MainForm.rdoSMS.Checked = True
            Me.Application.MainForm.pnlMainView.Controls.OfType(Of frmAndroidSMS)().First().ShowNewMessage(strPhone)
        End If
    End Sub

    ''' <summary>
    ''' Returns the text after "Message=" in the first "|"-separated part that starts with it; for
    ''' example, "Type=SMS|Message=5550100" gives "5550100". With no such part, or on any exception,
    ''' it returns an empty string.
    ''' </summary>
    Private Function GetPhone(strMessage) As String
        Dim strName As String = ""
        Try

            Dim aryskey() As String = strMessage.Split("|")

            For Each msg As String In aryskey
                If msg.StartsWith("Message=") Then
                    strName = msg.Replace("Message=", "")
                    Exit For
                End If
            Next

        Catch


        End Try
        Return strName
    End Function


    Private Sub LoadWebBrowserInfo(wbs As tbWebBrowserEx)

    End Sub

    Private Sub RefreshWebBrowserInfo(wbs As tbWebBrowserEx)

    End Sub


    Private Sub ShowContact(con As CoreFoundation.Contact)
        ' Kept so that a later Call request knows which contact it belongs to.
        mContact = con
        ' Setting DocumentText reloads the browser with the freshly built page.
        GetAirViewWebBrowserEx.DocumentText = GetContactHtml(con)
    End Sub

    ''' <summary>
    ''' The contact's page: its name, its numbers (label, number, Call and Message), its emails, addresses and groups.
    ''' </summary>
    Private Function GetContactHtml(con As CoreFoundation.Contact) As String
        Dim dicJson = GetContactJson(con)
        ' The serialized data goes into a script variable, while every visible text is
        ' HTML-encoded before it is appended.
        Dim html As New StringBuilder("<html><body><script>var contact = " & Newtonsoft.Json.JsonConvert.SerializeObject(dicJson) & ";</script>" &
            Net.WebUtility.HtmlEncode(ContactHelper.GetShowFullName(con)))
        For Each n As PhoneItem In con.Numbers
            html.Append("<div>" & Net.WebUtility.HtmlEncode(n.Label & " " & n.Value))
            For Each strType As String In {"Call", "SMS"}
                ' The onclick argument is a JSON string literal, HTML-encoded so its quotes
                ' survive inside the attribute. For number 555, the browser decodes the attribute
                ' back to window.external.NewMessage("Type=Call|Message=555").
                html.Append(" <button onclick=""window.external.NewMessage(" & Net.WebUtility.HtmlEncode(Newtonsoft.Json.JsonConvert.SerializeObject("Type=" & strType & "|Message=" & n.Value)) & ")"">" & If(strType = "Call", "Call", "Message") & "</button>")
            Next
            html.Append("</div>")
        Next
        ' Email, address and group rows are read from the dictionary built above, so a blank email
        ' label shows as email_type_0.
        For Each item In dicJson("email_items")
            html.Append("<div>" & Net.WebUtility.HtmlEncode(item("label") & " " & item("value")) & "</div>")
        Next
        For Each item In dicJson("address_items")
            ' Blank parts are dropped before joining. For example, label home, empty region, city
            ' Lyon and country France give "home Lyon France".
            html.Append("<div>" & Net.WebUtility.HtmlEncode(String.Join(" ", New Object() {item("label"), item("region"), item("city"), item("country")}.Where(Function(v) Not String.IsNullOrEmpty(v)))) & "</div>")
        Next
        For Each item In dicJson("groups")
            html.Append("<div>" & Net.WebUtility.HtmlEncode(item("name")) & "</div>")
        Next
        Return html.Append("</body></html>").ToString()
    End Function


    Private Function InitGridView(ByVal dev As AirDevice) As tbDataGridViewEx
        ' One grid per device. It is read-only and docked to fill, and ShowDataGridView keeps only
        ' the current device's grid visible.
        Dim dgv As New tbDataGridViewEx(Me.Application, dev) With {.Dock = DockStyle.Fill, .ReadOnly = True}
        pnlGroups.Controls.Add(dgv)
        ' In front of the search bar, so the bar docks first and the list fills what is left under it.
        dgv.BringToFront()
        AddHandler dgv.MouseEnter, AddressOf dgv_MouseEnter
        AddHandler dgv.SelectionChanged, AddressOf mDgvContact_SelectionChanged
        ' The device's load-complete handler is hooked here, and a grid is made only once per
        ' device, so each device gets the handler once.
        AddHandler dev.OnLoadComplete, AddressOf mDeviceControl_OnLoadComplete
        Return dgv
    End Function


    Private Sub dgv_MouseEnter(sender As Object, e As EventArgs)
    End Sub

    Public Sub mDgvContact_SelectionChanged(sender As Object, e As EventArgs)
        ' The grid knows its device, so a click shows that device's selected contact.
        ShowSelectDevice(DirectCast(sender, tbDataGridViewEx).DeviceInfo)
    End Sub

    Private Function GetDeviceGridView(ByVal dev As AirDevice) As tbDataGridViewEx
        ' Matches grids by device reference. When none matches, a new grid is created and added,
        ' so this call also makes sure the grid exists.
        Return If(pnlGroups.Controls.OfType(Of tbDataGridViewEx)().FirstOrDefault(Function(g) g.DeviceInfo Is dev), InitGridView(dev))
    End Function


    Private Sub ShowRowSelected(ByVal dgv As tbDataGridViewEx)
    End Sub

    Private Sub AddContact(ByVal dev As AirDevice, ByVal dgv As tbDataGridViewEx, ByVal item As CoreFoundation.Contact, ByVal inInsertIndex As Integer)
        ' The contact is carried in the row's Tag; selection and filtering read it back from
        ' there.
        Dim row As New DataGridViewRow With {.Tag = item}
        row.CreateCells(dgv, ContactHelper.GetShowFullName(item) & "   " & item.CtctInfoMain)
        ' A negative index appends: -1 with 10 rows inserts at position 10.
        dgv.InsertRow(row, If(inInsertIndex < 0, dgv.Rows.Count, inInsertIndex))
    End Sub

    Private Sub AddGroup(ByVal dgv As tbDataGridViewEx, ByVal groupText As String, ByVal inInsertIndex As Integer)
    End Sub

    Private Sub RefreshContact(dev As AirDevice)
        LoadContact(dev, True)
    End Sub


    ''' <summary>
    ''' Reports through hasSelectedRow whether any row is selected. It returns the first selected
    ''' row's contact, or Nothing when no row is selected or the Tag is not a Contact.
    ''' </summary>
    Private Function GetSelectedContact(ByVal dgv As tbDataGridViewEx, ByRef hasSelectedRow As Boolean) As CoreFoundation.Contact
        hasSelectedRow = dgv.SelectedRows.Count > 0
        Return If(hasSelectedRow, TryCast(dgv.SelectedRows(0).Tag, CoreFoundation.Contact), Nothing)
    End Function



    Private Sub SwitchView(ByVal view As ViewStyle)
        SwitchView(view, False)
    End Sub

    ''' <summary>
    ''' Each visibility is tied to the requested style, so one call both shows the new state and
    ''' hides the previous one.
    ''' </summary>
    Private Sub SwitchView(ByVal view As ViewStyle, ByVal blnRefresh As Boolean)
        UcGuidanceBindingDevice1.Visible = (view = ViewStyle.NoDevice)
        picLoading.Visible = (view = ViewStyle.Loading)
        pnlLoadingFail.Visible = (view = ViewStyle.LoadingFailure)
        pnlNoContacts.Visible = (view = ViewStyle.NoRow)
        pnlGroups.Visible = (view = ViewStyle.NoSelectedRow OrElse view = ViewStyle.SelectedRow)
        GetAirViewWebBrowserEx.Visible = (view = ViewStyle.SelectedRow)
        mViewStyleNow = view
    End Sub

    Private Sub ShowTitle()

    End Sub

    Private Sub HideTitle()

        mTitle.HideTitle()
    End Sub

    Private Sub ShowPushTitle()
        mPushTitle.ShowPushTitle()
    End Sub
    Private Sub HidePushTitle()
        mPushTitle.HidePushTitle()
    End Sub

    Private Function CheckIsMoreDevice() As Boolean
        Return True
    End Function

    Private Sub mDeviceSelectButton_OnDeviceSelectionChange(sender As Object, e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub OnDeviceSelectionChange(sender As Object, e As quameVik.Android.AirEventArgs)

    End Sub


    Private Sub SeletedDevice(dev As quameVik.Android.AirDevice)
        ' Another phone's list is not filtered by the last phone's group (its filter menu lists its own groups).
        mnuFilter.mSelectedItem = Nothing
        ' Grids of other devices are hidden; with Nothing, every grid bound to a device is hidden.
        ShowDataGridView(dev)
        If dev Is Nothing Then
            ShowSelectDevice(dev)
        Else
            ' Each time a device is chosen, its list is loaded again from the device.
            LoadContact(dev, False)
        End If
    End Sub

    Private Sub RefreshFileNoPhone(dev As quameVik.Android.AirDevice)

    End Sub

    ''' <summary>
    ''' Chooses the state. No device gives NoDevice, an empty list gives NoRow, a list without a
    ''' selection gives NoSelectedRow, and a selected contact gives SelectedRow plus its page. Rows
    ''' hidden by the filter still count as rows here.
    ''' </summary>
    Private Sub ShowSelectDevice(dev As quameVik.Android.AirDevice)
        Dim hasSelectedRow As Boolean
        If dev Is Nothing Then
            SwitchView(ViewStyle.NoDevice)
        ElseIf GetDeviceGridView(dev).Rows.Count = 0 Then
            SwitchView(ViewStyle.NoRow)
        Else
            Dim con = GetSelectedContact(GetDeviceGridView(dev), hasSelectedRow)
            If con Is Nothing Then
                SwitchView(ViewStyle.NoSelectedRow)
            Else
                SwitchView(ViewStyle.SelectedRow)
                ShowContact(con)
            End If
        End If
    End Sub

    Private Sub ShowDataGridView(dev As quameVik.Android.AirDevice)
        For Each dgv In pnlGroups.Controls.OfType(Of tbDataGridViewEx)()
            ' Compares by reference, so only the grid built for dev stays visible.
            dgv.Visible = dgv.DeviceInfo Is dev
        Next
    End Sub


    Private Sub OnDeviceChanged(sender As Object, e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub OnCallBack(sender As Object, e As quameVik.Android.AirEventArgs)

    End Sub

    Private Sub mDeviceControl_OnSelectDevice(sender As Object, e As EventArgs)
    End Sub


    Private Sub btnRetry_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub pnlSearch_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Reads the phone's contacts off the UI thread; the device's OnLoadComplete then lists them.
    ''' </summary>
    Private Sub LoadContact(dev As AirDevice, blnRefresh As Boolean)
        ' Makes sure the device has a grid, and with it the OnLoadComplete handler, before the
        ' background read starts.
        GetDeviceGridView(dev)
        SwitchView(ViewStyle.Loading)
        ' The thread is a background thread, so it does not hold the process open on exit. Success
        ' is not reported here but through the device's OnLoadComplete.
        Dim thr As New Threading.Thread(Sub()
                                            Try
                                                dev.GetContacts()
                                            Catch ex As Exception
                                                ' Failures are marshalled to the UI thread, where
                                                ' LoadContactFail shows the failure panel only if
                                                ' the device is still current.
                                                Me.BeginInvoke(Sub() LoadContactFail(dev))
                                            End Try
                                        End Sub) With {.IsBackground = True}
        thr.Start()
    End Sub

    Private Sub mDeviceControl_OnLoadComplete(sender As Object, e As quameVik.Android.AirEventArgs)
        ' BeginInvoke needs the form's window handle, so nothing is queued before that handle
        ' exists. Loads for a device that is no longer current are dropped.
        If Me.IsHandleCreated AndAlso e.Device Is CurrentDevice Then Me.BeginInvoke(Sub() LoadContactList(e.Device))
    End Sub

    Private Sub ShowNoPermission(e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub LoadContactFail(dev As quameVik.Android.AirDevice)
        If dev Is CurrentDevice Then SwitchView(ViewStyle.LoadingFailure)
    End Sub


    Private Sub RefreshContactRow(dev As AirDevice)
    End Sub

    Private Sub LoadContactList(dev As AirDevice)
        Dim dgv = GetDeviceGridView(dev)
        ' Rebuilt from scratch: old rows are cleared, and contacts are appended in GetSortFullName
        ' order.
        dgv.Rows.Clear()
        For Each item In dev.Contacts.Values.OrderBy(Function(c) ContactHelper.GetSortFullName(c))
            AddContact(dev, dgv, item, -1)
        Next
        ' No row starts selected, so the view lands on NoSelectedRow until the user picks a
        ' contact.
        dgv.ClearSelection()
        ' The current search text and group filter are reapplied to the new rows.
        FilterContact(dev, txtSearchContacts.Text.Trim())
        If dev Is CurrentDevice Then ShowSelectDevice(dev)
    End Sub
    Private Sub InirContactControl()

    End Sub

    Private Sub ContactContact_AddControlEvent(sender As Object, e As AirEventArgs)
        ' An added contact reloads the whole list for the current device.
        If Me.IsHandleCreated AndAlso e.Device Is CurrentDevice Then Me.BeginInvoke(Sub() RefreshContact(e.Device))
    End Sub

    Private Sub ContactControl_AddGroupEvent(sender As Object, e As AirEventArgs)


    End Sub

    Private Sub btnRetry_Click(sender As Object, e As EventArgs) Handles btnRetry.Click
        ' Retry restarts the load for the current device; it does nothing when no device is
        ' selected.
        If CurrentDevice IsNot Nothing Then RefreshContact(CurrentDevice)
    End Sub

    ''' <summary>The filter menu under the button: all contacts, then each group, with their counts.</summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs)
        If CurrentDevice Is Nothing Then Return
        Dim lstContact = CurrentDevice.Contacts.Values
        mnuFilter.ClearItem()
        ' Counts are contacts per group name. With A in Family and Work and B in Family, the menu
        ' lists All 2, Family 2, Work 1. Groups with the same name are merged.
        mnuFilter.AddItem(I18N.GetString("All"), lstContact.Count)
        For Each grp In lstContact.SelectMany(Function(c) c.Groups).GroupBy(Function(g) g.name)
            mnuFilter.AddItem(grp.Key, grp.Count())
        Next
        ' Shown from the button, not as the drop-down of the designer's Filter item (that item sits in no strip).
        mnuFilter.OwnerItem = Nothing
        mnuFilter.Show(btnFilter, 0, btnFilter.Height)
    End Sub

    Public Sub mDeviceControl_OnPhotoLoaded(sender As Object, e As AirEventArgs)
    End Sub

    Private Sub SetPic(dev As AirDevice, conMsg As CoreFoundation.Contact)
    End Sub


    Private Sub Controls_LostFocus(sender As Object, e As EventArgs)
        ' Reapplies the current search when focus leaves.
        TbSearchContact_TextChangedByTimer(sender, e)
    End Sub

    Private Sub TbSearchContact_TextChangedByTimer(sender As Object, e As EventArgs)
        If CurrentDevice IsNot Nothing Then FilterContact(CurrentDevice, txtSearchContacts.Text.Trim())
    End Sub

    ''' <summary>Shows the rows of the contacts that hold the search text and are in the group the filter menu names (all when none or All).</summary>
    Private Sub FilterContact(dev As AirDevice, strSearch As String)
        Dim dgv = GetDeviceGridView(dev)
        Dim strGroup As String = mnuFilter.mSelectedItem
        ' The current cell is cleared first because a DataGridView will not hide the row that
        ' holds the current cell.
        dgv.CurrentCell = Nothing
        For Each row As DataGridViewRow In dgv.Rows
            Dim item = CType(row.Tag, CoreFoundation.Contact)
            ' For example, search "ann" with filter Work shows Anna only if she is in a group
            ' named Work.
            row.Visible = CheckInclude(item, strSearch) AndAlso (strGroup Is Nothing OrElse strGroup = I18N.GetString("All") OrElse item.Groups.Any(Function(g) g.name = strGroup))
        Next
    End Sub

    ''' <summary>The name or one of the numbers holds the text (any case); an empty text is held by all.</summary>
    Private Function CheckInclude(item As CoreFoundation.Contact, strSearch As String) As Boolean
        ' Numbers match by plain substring; for example, "55" finds "0555123".
        Return ContactHelper.GetShowFullName(item).IndexOf(strSearch, StringComparison.OrdinalIgnoreCase) >= 0 OrElse item.Numbers.Any(Function(n) n.Value.Contains(strSearch))
    End Function

    Private Sub OnFilterChange(sender As Object, e As quameVik.Android.AirEventArgs)
        ' The menu is closed before filtering; FilterContact then reads the chosen group from
        ' mSelectedItem.
        mnuFilter.Close()
        TbSearchContact_TextChangedByTimer(sender, e)
    End Sub


    Private Sub OnSettingsChanged(ByVal sender As Object, ByVal e As quameVik.Android.SettingsChangedEventArgs)
        If e.SettingsType = quameVik.Android.SettingsType.shortcode Then
        End If
    End Sub


    Private Sub Spliter_MouseDown(sender As Object, e As MouseEventArgs)
    End Sub

    Private Sub Spliter_MouseMove(sender As Object, e As MouseEventArgs)
    End Sub


    Private Sub Spliter_MouseUp(sender As Object, e As MouseEventArgs)
    End Sub

    Private Sub pnlSplit_MouseEnter(sender As Object, e As EventArgs)
    End Sub

    Private Sub pnlSplit_MouseLeave(sender As Object, e As EventArgs)
    End Sub
End Class
