Imports System.Net

''' <summary>
''' The form keeps its monitoring state in the text of the OnOff control: "1" means on and "0" means
''' off. controlButton_Click and the 403 branch of timeGet_Tick both write that text, and
''' timeGet_Tick reads it to decide whether to poll.
''' </summary>
Public Class Form1

    Private mNotifyIcon As System.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' Sends one request to Address and returns the whole response body as a string. A failed
    ''' connection surfaces as a WebException from GetResponse, which is what the timer and
    ''' Form1_Load catch.
    ''' </summary>
    Private Function getHTML(ByVal Address As String) As String

        Dim request As WebRequest = WebRequest.Create(Address)
        ' The Using block disposes the response even if reading the stream throws.
        Using response As WebResponse = request.GetResponse()
            Dim dataStream As New IO.StreamReader(response.GetResponseStream())
            Dim responseFromServer As String = dataStream.ReadToEnd()
            dataStream.Close()
            Return responseFromServer
        End Using

    End Function

    ''' <summary>
    ''' Does one fetch from whatever baseURL holds at startup. On a WebException, outData keeps its
    ''' previous text.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            outData.Text = getHTML(baseURL.Text)
        Catch ex As WebException
            ' No connection yet: monitoring asks again.
        End Try

    End Sub

    Private Sub outData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles outData.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        outData.Text = getHTML(baseURL.Text)
    End Sub

    Private Sub baseURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles baseURL.TextChanged
    End Sub

    ''' <summary>
    ''' Each tick with monitoring on rebuilds the request URL from the current credentials. If the
    ''' request fails, the tick stops there, so outData, the poll counter and the timestamp stay
    ''' unchanged.
    ''' </summary>
    Private Sub timeGet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeGet.Tick

        If OnOff.Text = 1 Then

            baseURL.Text = "http://admin.dranezo.example/windows_app/data.php"
            baseURL.Text = baseURL.Text + "?username="
            ' Escaping keeps reserved characters from breaking the query string; for example, a
            ' name of "a b&c" is sent as "a%20b%26c".
            baseURL.Text = baseURL.Text + Uri.EscapeDataString(username.Text)
            baseURL.Text = baseURL.Text + "&password="
            baseURL.Text = baseURL.Text + Uri.EscapeDataString(password.Text)
            Try
                outData.Text = getHTML(baseURL.Text)
            Catch ex As WebException
                ' No answer: this poll is no update, the next one asks again.
                Exit Sub
            End Try

            ' Val reads only the leading number of the reply, so "1" or "1 waiting" shows the chat
            ' balloon. A reply of "403" gives 403 and can only match the test below.
            If Val(outData.Text) = 1 Then
                Me.NotifyIcon1.BalloonTipTitle = "DraneZo Live Chat - beAlert - New chat request"
                Me.NotifyIcon1.BalloonTipText = vbCrLf & _
                                           "You have a new live chat request waiting." & vbCrLf & "Please open the DraneZo console to answer"
                Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                Me.NotifyIcon1.ShowBalloonTip(9000)
            End If

            ' The exact reply "403" stops monitoring with the same resets as the stop branch of
            ' controlButton_Click, so the credentials can be edited again before restarting.
            If outData.Text = "403" Then
                controlButton.Text = "Start Monitoring - Bad Password, Try again."
                OnOff.Text = 0
                username.Enabled = True
                password.Enabled = True

                Me.NotifyIcon1.BalloonTipTitle = "DraneZo Live Chat - beAlert - Error"
                Me.NotifyIcon1.BalloonTipText = vbCrLf & _
                                           "Your login details are incorrect, Please try again."
                Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Me.NotifyIcon1.ShowBalloonTip(9000)
            End If

            ' TS02 holds a count of answered polls: the text is converted to a number, incremented
            ' and written back. ToolStripStatusLabel2 shows when the last answered poll ran.
            TS02.Text = TS02.Text + 1
            ToolStripStatusLabel2.Text = Format(Now, "General Date")

        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub TS01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS01.Click

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Toggles monitoring. The credential boxes are disabled while it runs because each tick
    ''' rebuilds the URL from them.
    ''' </summary>
    Private Sub controlButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles controlButton.Click

        If OnOff.Text = 1 Then
            controlButton.Text = "Start Monitoring"
            OnOff.Text = 0
            username.Enabled = True
            password.Enabled = True
        Else
            OnOff.Text = 1
            controlButton.Text = "Stop Monitoring"
            username.Enabled = False
            password.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When the window is minimized, it is hidden from the taskbar and left reachable only through
    ''' the tray icon. Any exception here is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Minimized
                Me.NotifyIcon1.Visible = True
                Me.Hide()
                Me.NotifyIcon1.BalloonTipTitle = "DraneZo Info"
                Me.NotifyIcon1.BalloonTipText = vbCrLf & _
                                   "Double click the icon to open the DraneZo beAlert app again."
                Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Me.NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Show must come before restoring the window state because Form1_Resize hid the form. Activate
    ''' and Focus then bring it to the front.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        adminconsole.Show()

    End Sub

    ''' <summary>
    ''' Opens the same adminconsole form as Label4_Click.
    ''' </summary>
    Private Sub LiveChatSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiveChatSoftwareToolStripMenuItem.Click
        adminconsole.Show()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        adminconsole.Show()
    End Sub

End Class
