Imports System.Net

''' <summary>A web server on this machine that answers every request alike and keeps what it was sent.</summary>
Friend NotInheritable Class AnsweringServer
    Implements IDisposable

    ''' <summary>
    ''' Built from a free loopback port, so each server has its own address.
    ''' </summary>
    Friend ReadOnly Url As String
    ''' <summary>
    ''' Concurrent because the serving thread adds to it while the test thread reads it.
    ''' </summary>
    Friend ReadOnly Requests As New Concurrent.ConcurrentQueue(Of String)
    Private ReadOnly _listener As New HttpListener()

    Public Sub New(ByVal status As Integer, ByVal body As String)
        ' Port 0 lets the system pick a free port; the probe is stopped so that the HttpListener
        ' can take that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Url = "http://localhost:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        _listener.Prefixes.Add(Url)
        _listener.Start()
        Dim serve As New Threading.Thread(
            Sub()
                ' Close makes the waiting GetContext throw; the exception is swallowed, and the
                ' loop ends because IsListening is then false.
                While _listener.IsListening
                    Try
                        Dim context = _listener.GetContext()
                        Using reader As New StreamReader(context.Request.InputStream)
                            ' Each request is kept as method, path, X-Api-Key header and body
                            ' joined by spaces, so a GET to /a with key KEY and no body is "GET /a
                            ' KEY ".
                            Requests.Enqueue(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath & " " & context.Request.Headers("X-Api-Key") & " " & reader.ReadToEnd())
                        End Using
                        Dim bytes = Text.Encoding.UTF8.GetBytes(body)
                        context.Response.StatusCode = status
                        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                        context.Response.Close()
                    Catch ex As Exception
                    End Try
                End While
            End Sub) With {.IsBackground = True}
        serve.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _listener.Close()
    End Sub

End Class

''' <summary>The activation screen, its settings and the HTTP requests to the activation server.</summary>
Public Class ActivationTests

    ''' <summary>
    ''' Sets the shared static settings to one starting state: a loopback port that no test serves,
    ''' and empty activation values.
    ''' </summary>
    Private Shared Sub Reset()
        AppSettings.Global_URLServer = "http://localhost:1/"
        AppSettings.Global_IDSubName = String.Empty
        AppSettings.Global_IDEMail = String.Empty
        AppSettings.Global_IDEMailConfirm = String.Empty
        AppSettings.Global_IDActivatedDate = String.Empty
        AppSettings.Global_IDDateEnd = String.Empty
    End Sub

    <Fact>
    Public Sub TheScreenShowsTheVersionAndTheSavedValues()
        Reset()
        AppSettings.Global_IDSubName = "Ann"
        AppSettings.Global_IDEMail = "ann@example.org"
        AppSettings.Global_IDEMailConfirm = "TRUE"
        AppSettings.Global_IDActivatedDate = "2026-01-02"
        ' An end date this far off is shown as Never, as the last assertion expects.
        AppSettings.Global_IDDateEnd = New Date(2090, 1, 1).ToString()
        ' The Finally resets the shared settings even when an assertion fails, so later tests do
        ' not inherit them.
        Try
            Using frm = OpenMainWindow()
                Dim view = frm.ActivationView1
                Assert.Equal("Version: " & AppSettings.GetVersionNameDots(), view.VersionLabel.Text)
                Assert.Equal("Ann", view.NameTextBox.Text)
                Assert.Equal("ann@example.org", view.EmailTextBox.Text)
                Assert.True(view.EmailCheckBox.Checked AndAlso view.EmailTextBox.Enabled)
                Assert.Equal("Product Activated On: 2026-01-02", view.ActivatedProductLabel.Text)
                Assert.Equal("Subscription Ends: Never", view.SubscriptionEndsLabel.Text)
            End Using
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub ARefusalOrNoServerShowsNoConnection()
        Reset()
        Using server As New AnsweringServer(403, "REFUSED"), frm = OpenMainWindow()
            ' Set after the window opens, so the request made at the click goes to this server.
            AppSettings.Global_URLServer = server.Url
            frm.cmd_Activation.PerformClick()
            Assert.True(frm.ActivationView1.Visible)
            Assert.Equal("No Connection", frm.ActivationView1.ConnectionFailedLabel.Text)
            ' Exactly one request: a GET to URLtoLoadActivate carrying the app's key header and no
            ' body.
            Assert.Equal("GET /" & AppSettings.URLtoLoadActivate & " YOUR_STATUS_API_KEY ", server.Requests.Single())
            Assert.False(frm.ActivationView1.ActivateButton.Enabled)

            ' Hiding the view, stopping the server and showing the view again checks that no
            ' server at all gives the same No Connection result plus the connectivity message.
            frm.ActivationView1.Visible = False
            server.Dispose()
            frm.ShowActivation()
            Assert.Equal("No Connection", frm.ActivationView1.ConnectionFailedLabel.Text)
            Assert.Equal("Activation Failed, please check your internet connectivity.", frm.ActivationView1.ActiveConnectionLabel.Text)
        End Using
        Reset()
    End Sub

    <Fact>
    Public Sub ActivateAndTransferRefuseMissingValuesAndKeysOfTheWrongForm()
        Reset()
        Using frm = OpenMainWindow()
            Dim view = frm.ActivationView1
            For Each button In {view.ActivateButton, view.ActDoActButton}
                ' The alert answer is armed before the click and read after it, so True means that
                ' the click raised an alert.
                Dim clickAlerts = Function()
                                      Dim alert = AnswerAlert()
                                      Raise(button, "OnClick", EventArgs.Empty)
                                      Return alert() IsNot Nothing
                                  End Function
                ' Each of the three cases that follow leaves one required value empty: the name,
                ' the key, then the e-mail while its box is checked.
                view.NameTextBox.Text = String.Empty
                view.KeyTextBox.Text = "ABCD"
                Assert.True(clickAlerts())

                view.NameTextBox.Text = "Ann"
                view.KeyTextBox.Text = String.Empty
                Assert.True(clickAlerts())

                view.KeyTextBox.Text = "ABCD"
                view.EmailCheckBox.Checked = True
                view.EmailTextBox.Text = String.Empty
                Assert.True(clickAlerts())

                view.EmailCheckBox.Checked = False
                ' Keys of the wrong form do not raise an alert; they set the Key Invalid label.
                For Each key In {"ABCD", "ABCD-EFGH-IJKL-MNOP-QRST-UVWX-YZ12"}
                    view.KeyInvalidLabel.Text = String.Empty
                    view.KeyTextBox.Text = key
                    Raise(button, "OnClick", EventArgs.Empty)
                    Assert.Equal("Key Invalid", view.KeyInvalidLabel.Text)
                Next
            Next
            ' None of the clicks stored a key.
            Assert.Equal(String.Empty, AppSettings.Global_IDKey)
        End Using
    End Sub

    <Fact>
    Public Sub TheEmailBoxFollowsItsCheckBoxAndOkGivesBackTheMainWindow()
        Reset()
        Using frm = OpenMainWindow()
            Dim view = frm.ActivationView1
            frm.ShowActivation()
            ' Showing the view makes the Activate button's inner button the window's AcceptButton.
            Assert.Same(view.ActivateButton.InnerButton, frm.AcceptButton)
            ' CheckBox.OnClick toggles Checked, and the e-mail box follows it: enabled when
            ' checked, and disabled and emptied when unchecked.
            Raise(view.EmailCheckBox, "OnClick", EventArgs.Empty)
            Assert.True(view.EmailTextBox.Enabled)
            view.EmailTextBox.Text = "ann@example.org"
            Raise(view.EmailCheckBox, "OnClick", EventArgs.Empty)
            Assert.False(view.EmailTextBox.Enabled)
            Assert.Equal(String.Empty, view.EmailTextBox.Text)

            ' Filled so the test can check that OK empties it, as well as hiding the view and
            ' releasing both the AcceptButton and the CancelButton.
            frm.txt_SavePage.Text = "page"
            Raise(view.OkButton, "OnClick", EventArgs.Empty)
            Assert.False(view.Visible)
            Assert.Null(frm.AcceptButton)
            Assert.Null(frm.CancelButton)
            Assert.Equal(String.Empty, frm.txt_SavePage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationValuesAreKeptEncryptedAndReadBackAtTheStart()
        Reset()
        Using frm = OpenMainWindow()
            AppSettings.Global_IDSubName = "Ann Example"
            AppSettings.Global_IDEMail = "ann@example.org"
            frm.SaveEncodedKey()
            Dim stored = frm.clsRegistry.LoadVariable("Global_IDSubName")
            ' The stored value differs from the plain text, yet LoadSettings gives the plain text
            ' back after Reset has emptied the settings.
            Assert.NotEqual("Ann Example", stored)
            Reset()
            AppSettings.LoadSettings()
            Assert.Equal("Ann Example", AppSettings.Global_IDSubName)
            Assert.Equal("ann@example.org", AppSettings.Global_IDEMail)
            ' Saving empty values leaves nothing behind in the store for later tests.
            AppSettings.Global_IDSubName = String.Empty
            AppSettings.Global_IDEMail = String.Empty
            frm.SaveEncodedKey()
        End Using
    End Sub

    <Fact>
    Public Sub TheCipherRoundTripsInUrlSafeCharacters()
        ' Forty inputs of growing length, each with a non-ASCII letter and a question mark, so the
        ' encoded lengths vary and many output characters appear.
        Dim encrypted = Enumerable.Range(1, 40).Select(Function(i) New String("k"c, i) & "é?").Select(Function(s) Tuple.Create(s, UrlSafeCipher.UrlSafeEncrypt(s))).ToList()
        Assert.All(encrypted, Sub(t)
                                  Assert.DoesNotContain("+", t.Item2)
                                  Assert.DoesNotContain("/", t.Item2)
                                  Assert.NotEqual(t.Item1, t.Item2)
                                  Assert.Equal(t.Item1, UrlSafeCipher.UrlSafeDecrypt(t.Item2))
                              End Sub)
        ' Some output uses $ or _, the characters that appear in place of the + and / that never
        ' appear.
        Assert.Contains(encrypted, Function(t) t.Item2.Contains("$") OrElse t.Item2.Contains("_"))
        Assert.Equal(encrypted(0).Item2, UrlSafeCipher.UrlSafeEncrypt(encrypted(0).Item1))
        ' Dropping the first character makes decryption return an empty string rather than throw.
        Assert.Equal(String.Empty, UrlSafeCipher.UrlSafeDecrypt(encrypted(0).Item2.Substring(1)))
    End Sub

    <Fact>
    Public Sub TheRequestGetsOrPostsAndFailsOnARefusalOrNoServer()
        Using server As New AnsweringServer(200, "  TRUE" & vbLf)
            ' An empty third argument gives a GET; the padded body comes back trimmed as TRUE.
            Assert.True(HttpHelper.LoadWebpage(server.Url & "a", "KEY", String.Empty, 2000))
            Assert.Equal("TRUE", HttpHelper.Global_UrlResponseString)
            ' A non-empty third argument gives a POST with that text as its body.
            Assert.True(HttpHelper.LoadWebpage(server.Url & "b", "KEY", "x=1", 2000))
            Assert.Equal({"GET /a KEY ", "POST /b KEY x=1"}, server.Requests)
        End Using
        Using server As New AnsweringServer(403, "REFUSED")
            ' Both a 403 answer and a closed server make the request return False.
            Assert.False(HttpHelper.LoadWebpage(server.Url, "KEY", String.Empty, 2000))
            server.Dispose()
            Assert.False(HttpHelper.LoadWebpage(server.Url, "KEY", String.Empty, 2000))
        End Using
    End Sub

End Class
