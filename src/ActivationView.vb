''' <summary>
''' Shows the stored activation and subscription details, checks an activation server, shows its
''' pages in an embedded browser, and activates or transfers a licence key. SetMainForm must be
''' called before the panel is used, because almost every handler goes through frm_mainForm; any
''' exception is swallowed by the handler's own Try block. Each time the panel becomes visible, the
''' inputs are locked until the browser's first page finishes loading. ActivateButton sends the key
''' either to the local trial path or to ValidateKey and then ActivateKey. A one-character server
''' reply counts as success and goes to LoadActivatedProduct, which saves the results into
''' AppSettings.
''' </summary>
Public NotInheritable Class ActivationView

    ''' <summary>
    ''' Built once when the object is created, so later changes to AppSettings.Global_AllyName do
    ''' not reach the painted caption.
    ''' </summary>
    Private dat_AllyName As String = "ScoopTheWeb " + AppSettings.Global_AllyName
    ''' <summary>
    ''' Set only through SetMainForm. Until it is set, the handlers fail with a null reference that
    ''' their Try blocks hide.
    ''' </summary>
    Dim frm_mainForm As ScoopTheWeb.frmMain
    ''' <summary>
    ''' Cleared on every visibility change and set by the first DocumentCompleted after that. This
    ''' enables the inputs and attaches the click handler once per showing, not on every later
    ''' navigation.
    ''' </summary>
    Dim mb_DO_BoardIsLoaded As Boolean = False
    ''' <summary>
    ''' Nothing in this class resets it, so document clicks call MainScreenShown at most once for
    ''' the life of this panel.
    ''' </summary>
    Dim mb_DidClick As Boolean = False

    Public Sub SetMainForm(ByVal mainForm As ScoopTheWeb.frmMain)
        frm_mainForm = mainForm
    End Sub

#Region "Form"


    ''' <summary>
    ''' Not bound with Handles here. It fills the fields from the saved settings; it does not
    ''' contact the server.
    ''' </summary>
    Friend Sub OnPanelLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.VersionLabel.Text = "Version: " + AppSettings.GetVersionNameDots()


            Me.EmailTextBox.Enabled = False
            Me.NameTextBox.Text = AppSettings.Global_IDSubName
            Me.EmailTextBox.Text = AppSettings.Global_IDEMail


            ' The email box is ticked only when a confirmation value has been stored.
            Me.EmailCheckBox.Checked = IIf(AppSettings.Global_IDEMailConfirm = String.Empty, False, True)
            If EmailCheckBox.Checked Then
                Me.EmailTextBox.Enabled = True
            Else
                Me.EmailTextBox.Enabled = False
            End If


            If AppSettings.Global_IDActivatedDate <> String.Empty Then

                Me.ActivatedProductLabel.Text = "Product Activated On: " + AppSettings.Global_IDActivatedDate
            End If
            If AppSettings.Global_IDDateEnd <> String.Empty Then
                ' An end year more than 25 years after the current year is shown as "Never". For
                ' example, 30 years ahead gives 30 > 25, so "Never"; exactly 25 years ahead shows
                ' the date. If CDate cannot parse the text, it throws and the rest of the method
                ' is skipped, including making the label visible.
                If CDate(AppSettings.Global_IDDateEnd).Year - Now.Year > 25 Then
                    Me.SubscriptionEndsLabel.Text = "Subscription Ends: Never"
                Else
                    Me.SubscriptionEndsLabel.Text = "Subscription Ends: " + AppSettings.Global_IDDateEnd
                End If

            ElseIf AppSettings.Global_IDServerDate_Read <> String.Empty Then
                ' Used only when no end date is stored.
                Me.SubscriptionEndsLabel.Text = "Subscription Ends: " + AppSettings.Global_IDServerDate_Read

            End If
            ' Made visible even when no activation date was stored; in that case it keeps its
            ' previous text.
            Me.ActivatedProductLabel.Visible = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Drawing errors are swallowed so that a failed caption paint cannot break the paint cycle.
    ''' </summary>
    Private Sub ActivationView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Try
            CaptionPainter.SkinFrameNoColor(e, dat_AllyName, Me.Width, 14)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Fires for every navigation. Only the first completion after a showing swaps the wait panel
    ''' for the browser and re-enables the key and name boxes that VisibleChanged disabled.
    ''' </summary>
    Private Sub ActivationBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles ActivationBrowser.DocumentCompleted


        Try
            If mb_DO_BoardIsLoaded = False Then
                mb_DO_BoardIsLoaded = True
                ActivationBrowser.Visible = True
                WaitForConnectionPanel.Visible = False
                Me.ActivateButton.Enabled = True
                Me.KeyTextBox.Enabled = True
                Me.NameTextBox.Enabled = True
                Dim stCurrentPage As HtmlDocument = Me.ActivationBrowser.Document
                ' The handler is attached to the document loaded at that moment. Documents from
                ' later navigations in the same showing get no handler.
                AddHandler stCurrentPage.Click, AddressOf OnHtmlDocumentClick
            End If
        Catch ex As Exception
            ' No Error Handling For Click Redirection
        End Try

    End Sub

    ''' <summary>
    ''' The first click anywhere in the loaded page tells the browsers object that the main screen
    ''' has been shown.
    ''' </summary>
    Public Sub OnHtmlDocumentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        Try
            If mb_DidClick = False Then
                frm_mainForm.clsBrowsers.MainScreenShown()
                mb_DidClick = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the panel is both shown and hidden. The reset steps run in both cases; the server
    ''' check runs only when the panel is shown.
    ''' </summary>
    Private Sub ActivationView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Try
            mb_DO_BoardIsLoaded = False
            ActivationBrowser.Visible = False
            WaitForConnectionPanel.Visible = True
            ActDoActButton.Visible = False
            KeyInvalidLabel.Text = String.Empty
            KeyInvalidLabel.SendToBack()
            If Me.Visible = True Then
                Me.ConnectionFailedLabel.Text = "Waiting For Response from Activation Server..."
                Me.ActiveConnectionLabel.Text = "Activating Product"
                ' Enter presses Activate and Escape presses OK while the panel is open.
                ' OkButton_Click clears both again.
                frm_mainForm.AcceptButton = Me.ActivateButton.InnerButton
                frm_mainForm.CancelButton = Me.OkButton.InnerButton
                frm_mainForm.clsBrowsers.StopWaitingForKey()
                ' These stay disabled until DocumentCompleted fires. If the check below fails, no
                ' page is loaded, so they stay disabled for this showing.
                Me.ActivateButton.Enabled = False
                Me.KeyTextBox.Enabled = False
                Me.NameTextBox.Enabled = False
                Dim strResponse As String
                ' LoadWebpage reports success and leaves the reply body in
                ' HttpHelper.Global_UrlResponseString, which is read straight after the call.
                Dim blnSuccess As Boolean = HttpHelper.LoadWebpage(AppSettings.Global_URLServer & AppSettings.URLtoLoadActivate, "YOUR_STATUS_API_KEY", String.Empty, 2000)
                strResponse = HttpHelper.Global_UrlResponseString
                ' Both the request and an exact "TRUE" reply are required before the welcome page
                ' loads.
                If blnSuccess And strResponse = "TRUE" Then
                    Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer & AppSettings.URLtoLoadWelcome)
                Else
                    Me.ConnectionFailedLabel.Text = "No Connection"
                    Me.ActiveConnectionLabel.Text = "Activation Failed, please check your internet connectivity."
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Runs StartWaitingForKey and then StopWaitingForKey when both conditions hold, so the main
    ''' form's registering state takes priority over the file check.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            Dim Welcome As String = AppSettings.Global_AppDataFolderTemp + ""
            If (My.Computer.FileSystem.FileExists(Welcome)) Then
                frm_mainForm.clsBrowsers.StartWaitingForKey()
            End If
            If frm_mainForm._IsRegistering Then
                frm_mainForm.clsBrowsers.StopWaitingForKey()
            End If
            frm_mainForm.CancelButton = Nothing
            frm_mainForm.AcceptButton = Nothing
            frm_mainForm.Cursor = Cursors.Arrow
            ' Hiding the panel raises VisibleChanged, which resets the browser and labels for the
            ' next showing.
            Me.Visible = False
            frm_mainForm.txt_SavePage.Text = String.Empty
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' A key that exactly matches the trial key skips ValidateKey and the server and goes to
    ''' DoValidateExpiration. Exit Sub inside Try still runs Finally, so the cursor is always
    ''' restored.
    ''' </summary>
    Private Sub ActivateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateButton.Click


        Try
            frm_mainForm.Cursor = Cursors.WaitCursor
            If Me.KeyTextBox.Text = AppSettings.Global_TrialKey Then
                DoValidateExpiration(False)
            Else
                Dim IDKeyTemp As String = ValidateKey()
                If IDKeyTemp = String.Empty Then
                    Exit Sub
                Else
                    ActivateKey(IDKeyTemp)
                End If
            End If
        Catch ex As Exception
        Finally
            frm_mainForm.Cursor = Cursors.Arrow
        End Try

    End Sub


    ''' <summary>
    ''' Each empty-field failure resets the cursor, shows an alert and stops waiting for a key. A
    ''' malformed key instead shows the Key Invalid label.
    ''' </summary>
    Private Function ValidateKey() As String
        ' Validates the entered values and returns the key, or an empty string if it is not valid

        Dim PreKey As String = Me.KeyTextBox.Text
        Try

            Me.WaitForConnectionPanel.Visible = False
            Me.KeyInvalidLabel.Text = String.Empty

            If NameTextBox.Text = String.Empty Then
                frm_mainForm.Cursor = Cursors.Arrow
                frm_mainForm.clsMsg.ShowAlert("", "", Alerts.AlertIcon.None, -1, -1, True)
                frm_mainForm.clsBrowsers.StopWaitingForKey()
                ValidateKey = String.Empty
                Exit Function
            End If

            If KeyTextBox.Text = String.Empty Then
                frm_mainForm.Cursor = Cursors.Arrow
                frm_mainForm.clsMsg.ShowAlert("", "", Alerts.AlertIcon.None, -1, -1, True)
                frm_mainForm.clsBrowsers.StopWaitingForKey()
                ValidateKey = String.Empty
                Exit Function
            End If

            ' The email is required only while the checkbox is ticked.
            If EmailCheckBox.Checked And EmailTextBox.Text = String.Empty Then
                frm_mainForm.Cursor = Cursors.Arrow
                frm_mainForm.clsMsg.ShowAlert("", "", Alerts.AlertIcon.None, -1, -1, True)
                frm_mainForm.clsBrowsers.StopWaitingForKey()
                ValidateKey = String.Empty
                Exit Function
            End If

            Dim mb_IsBadCode As Boolean = False

            'Does Key Appear to Be A Key to Begin With?
            If PreKey.Length <> 34 Then
                ' Rejecting any length other than 34 first also keeps the Substring calls below,
                ' up to index 29, within range.
                mb_IsBadCode = True
            ElseIf PreKey.Substring(4, 1) <> "" Or _
                    PreKey.Substring(9, 1) <> "" Or _
                    PreKey.Substring(14, 1) <> "" Or _
                    PreKey.Substring(19, 1) <> "" Or _
                    PreKey.Substring(24, 1) <> "" Or _
                    PreKey.Substring(29, 1) <> "" Then
                mb_IsBadCode = True
            End If

            ' The invalid-key label is brought in front of the controls it was sent behind in
            ' VisibleChanged.
            If mb_IsBadCode Then
                KeyInvalidLabel.BringToFront()
                Me.ActivatedProductLabel.Text = String.Empty
                KeyInvalidLabel.Text = "Key Invalid"
                ValidateKey = String.Empty
                Exit Function
            End If
        Catch ex As Exception
        End Try

        'VALIDATED
        ValidateKey = PreKey
    End Function


    ''' <summary>
    ''' The browser first navigates to a holding page. The key is then encrypted, and the
    ''' school-code check runs on the encrypted form. The school and regular branches build the same
    ''' payload of encrypted key, ComputationCode, name and email, and differ only in the endpoint
    ''' they call.
    ''' </summary>
    Private Sub ActivateKey(ByVal IDKeyTemp As String)

        Try
            Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer + AppSettings.Global_URLFuzzy)
            Dim AllyCodeTemp As String = frm_mainForm.clsBrowsers.ComputationCode
            Dim blnAssumeSuccess As Boolean = False
            If IDKeyTemp <> String.Empty Then

                IDKeyTemp = frm_mainForm.RegistryEncrypt(IDKeyTemp)

                If AppSettings.ValidSchoolCode(IDKeyTemp) Then

                    Dim IDServer As String = frm_mainForm.clsRegistry.LoadVariable("")
                    ' The stored counter is checked only when a server value is stored and the key
                    ' differs from the one already saved.
                    If IDServer <> String.Empty AndAlso IDKeyTemp <> AppSettings.Global_IDKey Then
                        Dim strCount As String = frm_mainForm.clsRegistry.LoadVariable("")
                        Dim strNewCount As String = String.Empty
                        ' AndAlso keeps CInt from running on an empty value. A stored count of 2
                        ' passes and is saved as 3; on the next attempt 3 > 2 shows the alert and
                        ' stops.
                        If strCount <> String.Empty AndAlso CInt(strCount) > 2 Then
                            frm_mainForm.clsMsg.ShowAlert("", "", Alerts.AlertIcon.None, -1, -1, True)
                            Exit Sub
                        End If
                        If strCount = String.Empty Then
                            strNewCount = "OMG"
                        Else
                            Dim intCount As Integer = CInt(strCount) + 1
                            strNewCount = intCount.ToString()
                        End If
                        frm_mainForm.clsRegistry.SaveVariable("", strNewCount)
                    End If
                    IDKeyTemp = IDKeyTemp & "" & frm_mainForm.RegistryEncrypt(AllyCodeTemp) & "" & frm_mainForm.RegistryEncrypt(Me.NameTextBox.Text) & "" & frm_mainForm.RegistryEncrypt(Me.EmailTextBox.Text)
                    blnAssumeSuccess = HttpHelper.LoadWebpage(AppSettings.Global_URLServer + AppSettings.Global_URLActivateKeySchool, "YOUR_API_KEY", IDKeyTemp, 2000)
                Else
                    IDKeyTemp = IDKeyTemp & "" & frm_mainForm.RegistryEncrypt(AllyCodeTemp) & "" & frm_mainForm.RegistryEncrypt(Me.NameTextBox.Text) & "" & frm_mainForm.RegistryEncrypt(Me.EmailTextBox.Text)
                    blnAssumeSuccess = HttpHelper.LoadWebpage(AppSettings.Global_URLServer + AppSettings.Global_URLActivateKey, "YOUR_API_KEY", IDKeyTemp, 2000)
                End If

                ' Read immediately, because the next HttpHelper call would replace the shared
                ' reply text.
                Dim strResponse As String = HttpHelper.Global_UrlResponseString
                If Not blnAssumeSuccess Then
                    Me.WaitForConnectionPanel.Visible = True
                    Me.ConnectionFailedLabel.Text = "No Connection"
                    Exit Sub
                End If

                ' A one-character reply means success. For example, "7" goes to
                ' LoadActivatedProduct, which parses it and stores it as the last-checked value.
                If strResponse.Length = 1 Then
                    LoadActivatedProduct(strResponse)
                    Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer + AppSettings.Global_URLActivated)
                    Me.ActDoActButton.Visible = False
                    Exit Sub
                End If

                If strResponse = "" Then
                    Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer + AppSettings.Global_URLTransferActivation)
                    Me.ActDoActButton.Visible = True
                ElseIf strResponse = "" Then
                    Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer + AppSettings.Global_URLKeyRejected)
                ElseIf strResponse = "" Then
                    Me.WaitForConnectionPanel.Visible = True
                    Me.ConnectionFailedLabel.Text = ""
                    Me.ActiveConnectionLabel.Text = ""
                Else
                    ' Any reply not matched above is shown as-is in ActiveConnectionLabel.
                    Me.WaitForConnectionPanel.Visible = True
                    Me.ConnectionFailedLabel.Text = ""
                    Me.ActiveConnectionLabel.Text = strResponse
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Not bound with Handles here. It makes the same call as OnHtmlDocumentClick but without the
    ''' once-only flag.
    ''' </summary>
    Private Sub ShowMainScreen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            frm_mainForm.clsBrowsers.MainScreenShown()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' This button becomes visible only after ActivateKey takes its transfer branch. It runs
    ''' ValidateKey again on the current field values before sending.
    ''' </summary>
    Private Sub ActDoActButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActDoActButton.Click
        Try
            Dim IDKeyTemp As String = ValidateKey()
            If IDKeyTemp = String.Empty Then
                Exit Sub
            End If
            TransferKey(IDKeyTemp)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Joins the key, ComputationCode, name and email as entered, without the RegistryEncrypt step
    ''' that ActivateKey applies. It uses the same one-character success rule.
    ''' </summary>
    Private Sub TransferKey(ByVal IDKeyTemp As String)

        Try
            Dim AllyCodeTemp As String = frm_mainForm.clsBrowsers.ComputationCode
            IDKeyTemp = IDKeyTemp & "" & AllyCodeTemp & "" & Me.NameTextBox.Text & "" & Me.EmailTextBox.Text
            Dim blnSuccess As Boolean = HttpHelper.LoadWebpage(AppSettings.Global_URLServer + AppSettings.Global_URLTransferKey, "YOUR_API_KEY", IDKeyTemp, 2000)
            Dim strResponse As String = HttpHelper.Global_UrlResponseString
            If Not blnSuccess Then
                Me.WaitForConnectionPanel.Visible = True
                Me.ConnectionFailedLabel.Text = "No Connection"
                Exit Sub
            End If
            If strResponse.Length = 1 Then
                LoadActivatedProduct(strResponse)
                Me.ActivationBrowser.Url = New Uri(AppSettings.Global_URLServer + AppSettings.Global_URLTransferred)
                Me.ActDoActButton.Visible = False
                Exit Sub
            End If
            Me.WaitForConnectionPanel.Visible = True
            Me.ConnectionFailedLabel.Text = ""
            Me.ActiveConnectionLabel.Text = ""
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Unticking clears the email, so an old address is neither sent nor saved.
    ''' </summary>
    Private Sub EmailCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailCheckBox.Click
        Try
            If Me.EmailCheckBox.Checked Then
                Me.EmailTextBox.Enabled = True
            Else
                Me.EmailTextBox.Text = String.Empty
                Me.EmailTextBox.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The activation time is recorded first. Only when the reply parses as an integer are the
    ''' last-checked value, the labels and the end date updated.
    ''' </summary>
    Private Sub LoadActivatedProduct(ByVal message As String)

        Dim expiration As Integer
        Dim time As String
        Try
            AppSettings.Global_IDActivatedDate = Now.ToString("")
            If Integer.TryParse(message, expiration) Then
                AppSettings.Global_IDDateLastChecked = expiration.ToString
                Me.ActivatedProductLabel.Text = AppSettings.Global_AllyName + " is Activated On: " + AppSettings.Global_IDActivatedDate
                Me.ActivatedProductLabel.Visible = True

                time = LookupDate(Me.KeyTextBox.Text)
                ' When the date lookup returns nothing, the method exits here with the previous
                ' end date. The saves after the If block do not run in that case.
                If time = String.Empty Then
                    Me.SubscriptionEndsLabel.Text = "Subscription Ends: " + AppSettings.Global_IDDateEnd
                    Exit Sub
                End If
                AppSettings.Global_IDDateEnd = time
                ' Uses the same more-than-25-years rule as OnPanelLoad to show "Never".
                If CDate(time).Year - Now.Year > 25 Then
                    Me.SubscriptionEndsLabel.Text = "Subscription Ends: Never"
                Else
                    Me.SubscriptionEndsLabel.Text = "Subscription Ends: " + AppSettings.Global_IDDateEnd
                End If
            End If

            ' Reached when the reply was not an integer or an end date was found. The entered
            ' details are then written to the settings, the registering flag is cleared and trial
            ' mode is switched off.
            frm_mainForm.SaveEncodedKey()
            AppSettings.Global_IDKey = Me.KeyTextBox.Text
            AppSettings.Global_IDSubName = Me.NameTextBox.Text
            AppSettings.Global_IDEMail = Me.EmailTextBox.Text
            AppSettings.Global_IDEMailConfirm = IIf(Me.EmailCheckBox.Checked, "TRUE", String.Empty)
            frm_mainForm._IsRegistering = False
            frm_mainForm.clsLicense.SetTrialMode(False, "")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Sends the key as typed to the school or regular endpoint and returns the first
    ''' whitespace-separated token of the reply if IsDate accepts it. Otherwise it returns an empty
    ''' string, including on request failure or an exception.
    ''' </summary>
    Friend Function LookupDate(ByVal PreKey As String) As String

        LookupDate = String.Empty
        Try
            Dim AllyCodeTemp As String = frm_mainForm.clsBrowsers.ComputationCode
            Dim waTimeTestNewest As Boolean = False
            If PreKey <> String.Empty Then
                If AppSettings.ValidSchoolCode(PreKey) Then
                    waTimeTestNewest = HttpHelper.LoadWebpage(AppSettings.Global_URLServer + AppSettings.Global_URLConvertKeyAPIvFivePointSchool, "YOUR_API_KEY", PreKey, 2000)
                Else
                    waTimeTestNewest = HttpHelper.LoadWebpage(AppSettings.Global_URLServer + AppSettings.Global_URLConvertKeyAPIvFivePoint, "YOUR_API_KEY", PreKey, 2000)
                End If
                If waTimeTestNewest Then

                    ' Split with no arguments splits on whitespace. An empty reply gives one empty
                    ' token, which IsDate rejects.
                    Dim timeStrings() As String = HttpHelper.Global_UrlResponseString.Split()
                    If (IsDate(timeStrings(0))) Then
                        LookupDate = timeStrings(0)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' The local trial path. Any non-empty stored registry value stops it with an alert; otherwise
    ''' it sets a 15-day end date and saves the entered details.
    ''' </summary>
    Private Sub DoValidateExpiration(ByVal e As Boolean)

        Try
            Dim SaveData As String = frm_mainForm.clsRegistry.LoadVariable("")

            If (SaveData <> String.Empty) Then
                frm_mainForm.clsMsg.ShowAlert("", "", Alerts.AlertIcon.None, -1, -1, True)
                Exit Sub
            End If

            ' The Date is converted implicitly to the String setting using the current culture
            ' format.
            AppSettings.Global_IDDateEnd = Now.AddDays(15)
            Me.SubscriptionEndsLabel.Text = "Subscription Ends: " + AppSettings.Global_IDDateEnd

            frm_mainForm.SaveEncodedKey()
            AppSettings.Global_IDKey = Me.KeyTextBox.Text
            AppSettings.Global_IDSubName = Me.NameTextBox.Text
            AppSettings.Global_IDEMail = Me.EmailTextBox.Text
            AppSettings.Global_IDEMailConfirm = IIf(Me.EmailCheckBox.Checked, "TRUE", String.Empty)
            frm_mainForm._IsRegistering = False
            frm_mainForm.clsLicense.SetTrialMode(False, "")
            ' The registry write comes last, so an exception in any earlier step leaves it
            ' unwritten.
            frm_mainForm.clsRegistry.SaveVariable("", "OMG")
        Catch ex As Exception
        End Try

    End Sub

End Class
