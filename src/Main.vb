Imports System.Configuration
Imports System.Net.NetworkInformation
Imports System.Threading

Public Class Main
    Friend pingfont As Font
    Friend pingColor As Color
    Friend showLocation As Integer
    Dim pingThread As Thread

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Read as Setting writes them, so a 确定 in this process is seen by the next Load.
        Dim settings = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings
        pingfont = New Font(settings("font-family").Value, CSng(settings("font-size").Value), CType(settings("font-style").Value, FontStyle))
        Dim rgb() As String = settings("color").Value.Split(","c)
        pingColor = Color.FromArgb(rgb(0), rgb(1), rgb(2))
        showLocation = settings("showlocation").Value

        Label1.Font = pingfont
        Label1.ForeColor = pingColor
        setLocation(showLocation)
        startThread()

    End Sub

    ''' <summary>
    ''' Moves the window to a corner of the working area: 1 top-left, 2 top-right, 3 bottom-left,
    ''' 4 bottom-right.
    ''' </summary>
    Friend Sub setLocation(n As Integer)

        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Select Case n
            Case 1
                Location = area.Location
            Case 2
                Location = New Point(area.Right - Width, area.Top)
            Case 3
                Location = New Point(area.Left, area.Bottom - Height)
            Case 4
                Location = New Point(area.Right - Width, area.Bottom - Height)
        End Select

    End Sub

    ''' <summary>
    ''' The window takes the label's size and is put back in its corner when that changes.
    ''' </summary>
    Private Sub Label1_SizeChanged(sender As Object, e As EventArgs) Handles Label1.SizeChanged

        ClientSize = Label1.Size
        setLocation(showLocation)

    End Sub

    Friend Sub startThread()

        pingThread = New Thread(AddressOf pingLoop)
        pingThread.IsBackground = True
        pingThread.Start()

    End Sub

    ''' <summary>
    ''' Pings the host about once a second; a failure shows on the label and the loop goes on.
    ''' </summary>
    Private Sub pingLoop()

        Dim host As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings("host").Value
        Dim p As New Ping
        Do
            Dim text As String
            Try
                Dim reply As PingReply = p.Send(host, 1000)
                text = If(reply.Status = IPStatus.Success, reply.RoundtripTime & "ms", "超时")
            Catch ex As Exception
                ' Mono throws SocketException, not PingException, for a name that does not resolve.
                text = "失败"
            End Try
            Invoke(New VoidAction(Sub() Label1.Text = text))
            Thread.Sleep(1000)
        Loop

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

        pingThread.Abort()
        Using s As New Setting
            s.ShowDialog()
        End Using

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

        Me.Close()

    End Sub

    Private Sub Main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        pingThread.Abort()

    End Sub
End Class
