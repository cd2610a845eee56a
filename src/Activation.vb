Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' Asks a web server for a page. The trimmed body of the last answer is kept in
''' Global_UrlResponseString.
''' </summary>
Friend NotInheritable Class HttpHelper

    Friend Shared Global_UrlResponseString As String = String.Empty

    ''' <summary>
    ''' GETs url, or POSTs postData as a form when it is not empty, with apiKey in the X-Api-Key
    ''' header. True when the server answered with a success status within timeoutMs; False on any
    ''' failure.
    ''' </summary>
    Friend Shared Function LoadWebpage(ByVal url As String, ByVal apiKey As String, ByVal postData As String, ByVal timeoutMs As Integer) As Boolean
        Global_UrlResponseString = String.Empty
        Try
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.Timeout = timeoutMs
            request.ReadWriteTimeout = timeoutMs
            request.Headers.Add("X-Api-Key", apiKey)
            If postData <> String.Empty Then
                Dim body As Byte() = Encoding.UTF8.GetBytes(postData)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                request.ContentLength = body.Length
                Using stream As Stream = request.GetRequestStream()
                    stream.Write(body, 0, body.Length)
                End Using
            End If
            Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
                Global_UrlResponseString = reader.ReadToEnd().Trim()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

''' <summary>
''' Named values of the program, kept under HKEY_CURRENT_USER\Software\ScoopTheWeb.
''' </summary>
Friend NotInheritable Class RegistryStore

    Private Const KeyPath As String = "Software\ScoopTheWeb"

    ''' <summary>The value of that name, or an empty string when there is none.</summary>
    Friend Function LoadVariable(ByVal name As String) As String
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath)
            If key Is Nothing Then Return String.Empty
            Return CStr(key.GetValue(name, String.Empty))
        End Using
    End Function

    Friend Sub SaveVariable(ByVal name As String, ByVal value As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath)
            key.SetValue(name, value)
        End Using
    End Sub

End Class

''' <summary>
''' The licence mode of the program, shown in the main window's title.
''' </summary>
Friend NotInheritable Class LicenseState

    Private ReadOnly frm As ScoopTheWeb.frmMain

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    ''' <summary>In trial mode the title carries the trial's text; otherwise the plain title.</summary>
    Friend Sub SetTrialMode(ByVal trial As Boolean, ByVal text As String)
        frm.Text = If(trial, ScoopTheWeb.frmMain.Title & " - " & text, ScoopTheWeb.frmMain.Title)
    End Sub

End Class

''' <summary>
''' The activation screen's ties to the main window: the code of this computer, the reminder that
''' shows the activation screen again while no key has been given, and the return to the main screen.
''' </summary>
Friend NotInheritable Class BrowserState

    ''' <summary>How long the main window waits for a key before it shows the activation screen again.</summary>
    Friend Const KeyWaitMilliseconds As Integer = 30 * 60 * 1000

    Private ReadOnly frm As ScoopTheWeb.frmMain
    Private WithEvents KeyTimer As New Timer With {.Interval = KeyWaitMilliseconds}

    Public Sub New(ByVal frm As ScoopTheWeb.frmMain)
        Me.frm = frm
    End Sub

    ''' <summary>A code for this computer: a hash of its name and the user's name.</summary>
    Friend ReadOnly Property ComputationCode As String
        Get
            Using md5 As MD5 = MD5.Create()
                Dim hash As Byte() = md5.ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Environment.UserName))
                Return BitConverter.ToString(hash, 0, 8).Replace("-", String.Empty)
            End Using
        End Get
    End Property

    Friend Sub StartWaitingForKey()
        KeyTimer.Start()
    End Sub

    Friend Sub StopWaitingForKey()
        KeyTimer.Stop()
    End Sub

    ''' <summary>Hides the activation screen and shows the main screen.</summary>
    Friend Sub MainScreenShown()
        frm.ActivationView1.Visible = False
    End Sub

    Private Sub KeyTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles KeyTimer.Tick
        Try
            KeyTimer.Stop()
            frm.ShowActivation()
        Catch ex As Exception
        End Try
    End Sub

End Class
