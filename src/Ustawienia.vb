''' <summary>
''' Settings form that turns the user's choices into entries of the game's INI file and then closes.
''' Saving runs in a fixed order: the INI path under the startup folder is passed to GetINI first,
''' and then every write goes through SaveToINI with a section, a key and a string value. The chosen
''' list position picks a fixed width and height pair, and the two admin text boxes are written only
''' when they hold text. Cancelling closes the form with no writes, and the link label starts a
''' process for the address shown in its own text.
''' </summary>
Public Class Ustawienia

    ''' <summary>
    ''' Each branch writes both FullscreenViewportX and FullscreenViewportY under WinDrv.WindowsClient, as strings.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' The path is built from Application.StartupPath, so it follows the folder the launcher
        ' runs from, not the current directory. This call comes before any SaveToINI, since the
        ' writes below pass only a section, a key and a value, and no file.
        Launcher.GameLauncher.GetINI(Application.StartupPath & "\Otchlan\System\Otchlan.ini")
        'Resolutions? hell why?
        If ResolutionList.SelectedIndex = 0 Then
            ' Only the list position is read, never the item text, so the items must stay in the
            ' same order as these branches; reordering or inserting an item shifts every
            ' resolution after it. A SelectedIndex of -1 (nothing picked) or above 21 matches no
            ' branch and leaves both viewport keys as they were. For example, index 9 writes
            ' "1366" and "768", and index 16 writes "1920" and "1080".
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "320")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "240")
        ElseIf ResolutionList.SelectedIndex = 1 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "640")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "480")
        ElseIf ResolutionList.SelectedIndex = 2 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "800")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "480")
        ElseIf ResolutionList.SelectedIndex = 3 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "800")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "600")
        ElseIf ResolutionList.SelectedIndex = 4 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1024")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "600")
        ElseIf ResolutionList.SelectedIndex = 5 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1024")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "768")
        ElseIf ResolutionList.SelectedIndex = 6 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1280")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "720")
        ElseIf ResolutionList.SelectedIndex = 7 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1280")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "800")
        ElseIf ResolutionList.SelectedIndex = 8 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1280")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1024")
        ElseIf ResolutionList.SelectedIndex = 9 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1366")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "768")
        ElseIf ResolutionList.SelectedIndex = 10 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1400")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1050")
        ElseIf ResolutionList.SelectedIndex = 11 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1440")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "900")
        ElseIf ResolutionList.SelectedIndex = 12 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1600")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "900")
        ElseIf ResolutionList.SelectedIndex = 13 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1600")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1024")
        ElseIf ResolutionList.SelectedIndex = 14 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1600")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1200")
        ElseIf ResolutionList.SelectedIndex = 15 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1680")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1050")
        ElseIf ResolutionList.SelectedIndex = 16 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1920")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1080")
        ElseIf ResolutionList.SelectedIndex = 17 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "1920")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1200")
        ElseIf ResolutionList.SelectedIndex = 18 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "2048")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1152")
        ElseIf ResolutionList.SelectedIndex = 19 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "2048")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1536")
        ElseIf ResolutionList.SelectedIndex = 20 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "2560")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "1600")
        ElseIf ResolutionList.SelectedIndex = 21 Then
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportX", "2560")
            Launcher.GameLauncher.SaveToINI("WinDrv.WindowsClient", "FullscreenViewportY", "2048")
        End If

        'Admin config
        If AdminName.Text <> "" Then
            ' An empty box is skipped, so leaving it blank keeps whatever AdminName the file
            ' already holds instead of clearing it. The name goes under
            ' Engine.GameReplicationInfo, while the password below goes under Engine.GameInfo.
            Launcher.GameLauncher.SaveToINI("Engine.GameReplicationInfo", "AdminName", AdminName.Text)
        End If
        If AdminPass.Text <> "" Then
            ' The same rule applies here: a blank box leaves the stored AdminPassword untouched,
            ' and any other text is written exactly as typed, with no trimming.
            Launcher.GameLauncher.SaveToINI("Engine.GameInfo", "AdminPassword", AdminPass.Text)
        End If

        ' The form closes right after the writes, whether or not any resolution branch above
        ' matched.
        Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton01.Click
        ' Closes without calling GetINI or SaveToINI, so nothing typed or selected on the form
        ' reaches the file.
        Close()
    End Sub

    Private Sub Ustawienia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ResolutionList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolutionList.SelectedIndexChanged

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://" & LinkLabel1.Text)
    End Sub
End Class
