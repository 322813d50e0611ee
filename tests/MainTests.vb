Imports System.Configuration
Imports System.Text.RegularExpressions
Imports WindowsApplication1
Imports Xunit

''' <summary>
''' Drives the forms as the program joins them: Main's default instance, the object that Setting
''' calls Main, and the Setting that Main's 设置 menu item shows.
''' </summary>
Public Class MainTests
    Implements IDisposable

    Public Sub New()
        Save("host", "127.0.0.1", "font-family", "DejaVu Sans", "font-size", "20", "font-style", "1",
             "showlocation", "3", "color", "255,0,0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing fires Main_FormClosed, which aborts the ping thread, and disposes the form, so
        ' the next test's Main is a new default instance whose Load reads the settings again.
        Main.Close()
    End Sub

    Private ReadOnly Property Main As Main
        Get
            Return WindowsApplication1.My.MyProject.Forms.Main
        End Get
    End Property

    Private Shared Sub Save(ParamArray pairs() As String)
        Dim config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        For i = 0 To pairs.Length - 1 Step 2
            ' Each key must already exist in appSettings: for a missing key the indexer returns
            ' Nothing and .Value throws; an odd number of arguments fails at pairs(i + 1).
            config.AppSettings.Settings(pairs(i)).Value = pairs(i + 1)
        Next
        ' Written to disk because Main_Load and pingLoop each open the configuration afresh rather
        ' than sharing this object.
        config.Save()
    End Sub

    ''' <summary>
    ''' Pumps messages, as the program's message loop would, until the label's text matches.
    ''' </summary>
    Private Sub WaitForText(pattern As String)
        Dim deadline = Now.AddSeconds(10)
        Do Until Regex.IsMatch(Main.Label1.Text, pattern)
            Assert.True(Now < deadline, "the label shows " & Main.Label1.Text)
            ' pingLoop sets the label through Invoke, which blocks until this thread pumps
            ' messages, so without DoEvents the text would never change.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Clicks 设置 in Main's menu and runs act on the dialog once it shows; act closes it.
    ''' </summary>
    Private Sub WithSetting(act As Action(Of Setting))
        Dim failure As Exception = Nothing
        ' BeginInvoke only queues the callback; it runs inside ShowDialog's modal loop, once the
        ' dialog is among the open forms.
        Main.BeginInvoke(New VoidAction(
            Sub()
                Dim dialog = Application.OpenForms.OfType(Of Setting).Single
                Try
                    act(dialog)
                Catch ex As Exception
                    failure = ex
                    ' Closing the dialog lets ShowDialog return so the caught failure can be
                    ' rethrown on the test thread.
                    dialog.Close()
                End Try
            End Sub))
        Main.ToolStripMenuItem1.PerformClick()
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>
    ''' Where the window stands in corner n: 1 top-left, 2 top-right, 3 bottom-left, 4 bottom-right.
    ''' </summary>
    Private Function Corner(n As Integer) As Point
        Dim area = Screen.PrimaryScreen.WorkingArea
        ' For n = 3: 3 Mod 2 = 1 gives area.Left, and 3 <= 2 is false, giving area.Bottom -
        ' Height, the same point setLocation uses.
        Return New Point(If(n Mod 2 = 1, area.Left, area.Right - Main.Width), If(n <= 2, area.Top, area.Bottom - Main.Height))
    End Function

    Private Sub AssertLook(family As String, size As Single, style As FontStyle, color As Color, n As Integer)
        Assert.Equal(family, Main.Label1.Font.Name)
        Assert.Equal(size, Main.Label1.Font.Size)
        Assert.Equal(style, Main.Label1.Font.Style)
        Assert.Equal(color, Main.Label1.ForeColor)
        Assert.Equal(Corner(n), Main.Location)
    End Sub

    <Fact>
    Public Sub StartShowsTheSavedLookInItsCornerAndTheTime()
        Main.Show()
        AssertLook("DejaVu Sans", 20, FontStyle.Bold, Color.FromArgb(255, 0, 0), 3)
        WaitForText("^\d+ms$")
        ' Checked again after the time appears, since the longer text resizes the label and
        ' Label1_SizeChanged must put the window back in corner 3.
        Assert.Equal(Corner(3), Main.Location)
    End Sub

    <Fact>
    Public Sub AHostThatDoesNotResolveShowsTheFailureAndPingingGoesOn()
        Save("host", "no..such.invalid")
        Main.Show()
        ' The name cannot resolve, so Send throws and pingLoop's Catch shows 失败.
        WaitForText("^失败$")
        ' Clearing and waiting again proves a later pass of the loop ran after the exception.
        Main.Label1.Text = ""
        WaitForText("^失败$")
    End Sub

    <Fact>
    Public Sub EachCornerButtonMovesTheWindowToItsCorner()
        Main.Show()
        WithSetting(Sub(dialog)
                        Assert.True(dialog.RadioButton3.Checked)
                        Dim buttons = {dialog.RadioButton1, dialog.RadioButton2, dialog.RadioButton3, dialog.RadioButton4}
                        For n = 1 To 4
                            buttons(n - 1).Checked = True
                            Assert.Equal(Corner(n), Main.Location)
                        Next
                        dialog.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub OkSavesTheLookThatTheNextStartReadsBack()
        Main.Show()
        WithSetting(Sub(dialog)
                        ' Sets Main's fields directly; clicking Button2 is expected to save them.
                        Main.pingfont = New Font("DejaVu Serif", 15, FontStyle.Bold Or FontStyle.Italic)
                        Main.pingColor = Color.FromArgb(0, 0, 255)
                        dialog.RadioButton2.Checked = True
                        dialog.Button2.PerformClick()
                    End Sub)
        Main.Close()
        ' A fresh instance, so the look asserted next can only have come from the saved file.
        Main.Show()
        AssertLook("DejaVu Serif", 15, FontStyle.Bold Or FontStyle.Italic, Color.FromArgb(0, 0, 255), 2)
    End Sub

    <Fact>
    Public Sub CancelPutsTheLookBack()
        Main.Show()
        WithSetting(Sub(dialog)
                        ' Label and fields are both changed, so the assertions below show that
                        ' Button3 restores each of them.
                        Main.Label1.Font = New Font("DejaVu Serif", 15)
                        Main.pingfont = Main.Label1.Font
                        Main.Label1.ForeColor = Color.FromArgb(0, 0, 255)
                        Main.pingColor = Main.Label1.ForeColor
                        dialog.RadioButton4.Checked = True
                        dialog.Button3.PerformClick()
                    End Sub)
        AssertLook("DejaVu Sans", 20, FontStyle.Bold, Color.FromArgb(255, 0, 0), 3)
        Assert.Equal(Main.Label1.Font, Main.pingfont)
        Assert.Equal(Main.Label1.ForeColor, Main.pingColor)
        Assert.Equal(3, Main.showLocation)
    End Sub

    <Fact>
    Public Sub AfterSettingClosesTheLabelIsUpdatedAgain()
        Main.Show()
        WithSetting(Sub(dialog) dialog.Close())
        ' The menu click aborted pingThread, so new ms text proves pinging started again after the
        ' dialog closed.
        Main.Label1.Text = ""
        WaitForText("^\d+ms$")
    End Sub
End Class
