' Launcher form for a Deus Ex mod. One button starts DeusEx.exe from the System folder under the
' launcher's startup path, passing the mod's ini as both the ini and the user ini, then closes the
' form. Other buttons open the mod's web page, show or hide a text panel, open the settings
' dialog, or close the launcher. A checkbox starts and stops looping background music.
Option Explicit On

Public Class Otchłań

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Process.Start("http://www.moddb.com/mods/otchlan-mod-chasm-mod-abyss-mod")
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged, Button2.VisibleChanged

    End Sub

    Private Sub Button2_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseClick
        ' The text panel and the X control are shown together, and X_MouseClick hides both again.
        RichTextBox1.Visible = True
        X.Visible = True
    End Sub

    Private Sub X_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles X.MouseClick
        RichTextBox1.Visible = False
        X.Visible = False

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Shell starts the game without waiting for it to exit. If it cannot start, the Catch
            ' shows the error and still closes the launcher.
            Shell(Application.StartupPath & "\System\DeusEx.exe  ini=..\\Otchlan\\System\\Otchlan.ini -USERINI=..\\Otchlan\\System\\Otchlan.ini")
            Close()
            ' This stops the music started by MusicOnOff once the game has been launched.
            My.Computer.Audio.Stop()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Close()
        End Try
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub


    Private Sub SettingsButton_Click(sender As Object, e As EventArgs) Handles SettingsButton.Click
        ' ShowDialog blocks this form until the settings dialog is closed.
        Ustawienia.ShowDialog()
    End Sub



    Private Sub MusicOnOff_CheckedChanged(sender As Object, e As EventArgs) Handles MusicOnOff.CheckedChanged
        If MusicOnOff.Checked = True Then
            ' BackgroundLoop repeats the sound until Audio.Stop is called, either here or in
            ' Button1_Click.
            My.Computer.Audio.Play(My.Resources.OMMuLaunch, AudioPlayMode.BackgroundLoop)
        Else
            If MusicOnOff.Checked = False Then
                My.Computer.Audio.Stop()
            End If
        End If
    End Sub

    Private Sub Otchłań_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub



    Private Sub Info01_Click(sender As System.Object, e As System.EventArgs) Handles Info01.Click

    End Sub
End Class
