' Settings window that edits Main's ping label live and either saves the result or reverts it. The
' three fields snapshot Main's font, location and colour when the form is created. The font,
' colour and location handlers write straight into Main, so changes show at once. Button2 writes
' Main's current values to the exe's appSettings. Button3 restores the snapshot instead.
Imports System.Configuration

Delegate Sub VoidAction()
Public Class Setting
    ''' <summary>
    ''' Instance initialisers run at construction, before any handler can change Main, so these hold
    ''' the values Button3 reverts to.
    ''' </summary>
    Dim fontSet As Font = Main.pingfont
    Dim slocation As Integer = Main.showLocation
    Dim pingcolor As Color = Main.pingColor
    Private Sub FontDialog1_Apply(sender As Object, e As EventArgs) Handles FontDialog1.Apply

        ' Previews the font on the label only; Main.pingfont is left unchanged until OK.
        Main.Label1.Font = FontDialog1.Font

    End Sub
  

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        FontDialog1.Font = Main.Label1.Font

        If FontDialog1.ShowDialog = DialogResult.OK Then
            Main.Label1.Font = FontDialog1.Font
            Main.pingfont = FontDialog1.Font

        Else
            ' Cancel puts back the committed font, undoing any Apply preview.
            Main.Label1.Font = Main.pingfont
        End If


    End Sub

    Private Sub Setting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


        ' Runs on every close, whether by Button2, Button3 or the window's own close box.
        Main.startThread()

    End Sub

    Private Sub Setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any value outside 1 to 4 leaves no button checked. Checking one raises its
        ' CheckedChanged, which calls Main.setLocation with the same value.
        Select Case slocation
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        'save

        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' Each key must already exist in appSettings, since Item returns Nothing for a missing key
        ' and .Value would then throw.
        config.AppSettings.Settings.Item("font-family").Value = Main.pingfont.FontFamily.Name

        config.AppSettings.Settings.Item("font-size").Value = Main.pingfont.Size.ToString

        config.AppSettings.Settings.Item("font-style").Value = Main.pingfont.Style


        config.AppSettings.Settings.Item("showlocation").Value = Main.showLocation.ToString

        ' Stored as "R,G,B", e.g. pure red gives "255,0,0"; alpha is not kept.
        config.AppSettings.Settings.Item("color").Value = Main.pingColor.R & "," & Main.pingColor.G & "," & Main.pingColor.B

        'save
        config.Save()

        Me.Close()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ColorDialog1.Color = Main.Label1.ForeColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            Main.Label1.ForeColor = ColorDialog1.Color

            Main.pingColor = ColorDialog1.Color

        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked Then
            Main.showLocation = 1
            Main.setLocation(1)
        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

        If RadioButton2.Checked Then
            Main.showLocation = 2
            Main.setLocation(2)

        End If


    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

        If RadioButton3.Checked Then
            Main.showLocation = 3
            Main.setLocation(3)
        End If


    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

        If RadioButton4.Checked Then
            Main.showLocation = 4
            Main.setLocation(4)
        End If


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Main.Label1.Font = fontSet
        ' Label and Main fields are both reset, so a later save writes the original values.
        Main.Label1.ForeColor = pingcolor
        Main.setLocation(slocation)
        Main.pingfont = fontSet
        Main.pingColor = pingcolor
        Main.showLocation = slocation

        Me.Close()
    End Sub
End Class
