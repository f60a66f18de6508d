' Runs the launcher's tests from this program's own folder, which is Application.StartupPath for the
' launcher's code too, and prints 'N passed, N failed' as its last line.
Module Tests

    ''' <summary>
    ''' Application.StartupPath is this program's folder, so the INI, the game copy and its record
    ''' all sit under the folder that the launcher's code also sees as its start-up path.
    ''' </summary>
    ReadOnly Folder As String = Application.StartupPath
    ReadOnly Ini As String = Path.Combine(Folder, "Otchlan", "System", "Otchlan.ini")
    ReadOnly Game As String = Path.Combine(Folder, "System", "DeusEx.exe")
    ReadOnly Record As String = Path.Combine(Folder, "System", "DeusEx.log")
    ''' <summary>
    ''' Read once when the module starts, so Otchlan.ini must already exist here; every test
    ''' restores this exact text before it runs.
    ''' </summary>
    ReadOnly GivenIni As String = File.ReadAllText(Ini)

    <STAThread>
    Function Main() As Integer
        Dim tests As New Dictionary(Of String, Action) From {
            {"the program's start opens the launcher with its art and the Music box checked", AddressOf OpensLauncher},
            {"Info shows the info text and X, X hides both", AddressOf InfoAndX},
            {"Exit closes the launcher", AddressOf ExitCloses},
            {"Start runs the game with both ini arguments and closes", AddressOf StartRunsGame},
            {"Start without the game shows the error and closes", AddressOf StartShowsError},
            {"Settings opens the dialog modal, Cancel closes it and writes nothing", AddressOf SettingsCancel},
            {"Save writes the resolution and admin keys, keeps other lines and closes", AddressOf SaveWrites},
            {"Save with empty admin boxes keeps the stored admin keys", AddressOf SaveKeepsAdmin},
            {"every resolution item writes the numbers that its text shows", AddressOf EveryResolution},
            {"SaveToINI sets keys as Windows' profile-string writing does", AddressOf SaveToIniRules}}
        Dim failed As Integer = 0
        For Each test In tests
            Try
                ' Restoring the INI keeps one test's saves from reaching the next, and SaveWrites
                ' and SettingsCancel compare the whole file against GivenIni.
                File.WriteAllText(Ini, GivenIni)
                test.Value.Invoke()
                Console.WriteLine("PASS " & test.Key)
            Catch ex As Exception
                failed += 1
                Console.WriteLine("FAIL " & test.Key & ": " & ex.ToString())
            End Try
        Next
        ' With 10 tests and 2 failures this prints "8 passed, 2 failed", and the exit code is 1;
        ' it is 0 only when nothing failed.
        Console.WriteLine((tests.Count - failed) & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    ' The first fault that a test met inside the message loop, where it can't be thrown.
    Dim Failure As Exception

    ''' <summary>
    ''' Starts the program through its own entry point and, once the launcher window shows, hands it
    ''' to act; returns when the program ends.
    ''' </summary>
    Function RunLauncher(ByVal act As Action(Of Form)) As Form
        ' Set only when the launcher window showed and act was handed it, so Nothing afterwards
        ' means it never appeared.
        Dim launcher As Form = Nothing
        Failure = Nothing
        ' Registered before the entry point runs because that call blocks in the program's message
        ' loop until it ends; the polling timer fires from inside that loop.
        WhenShown("Otchłań", Sub(f)
                                 launcher = f
                                 act(f)
                             End Sub)
        GetType(OtchlanLauncher.Otchłań).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        ' Faults inside the loop are stored rather than thrown, so they are rethrown here for
        ' Main's Catch to count.
        If Failure IsNot Nothing Then Throw Failure
        Return launcher
    End Function

    ''' <summary>
    ''' Runs act once the open form of that name is visible, from the message loop that shows it; a
    ''' form that act leaves open is closed and fails the test.
    ''' </summary>
    Sub WhenShown(ByVal name As String, ByVal act As Action(Of Form))
        ' A Forms timer ticks on the UI thread from whichever message loop is pumping, including a
        ' modal dialog's loop, which is how it reaches forms opened with ShowDialog.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Looked up by the form's Name; an empty name matches an open
                                   ' form whose Name is empty.
                                   Dim f As Form = Application.OpenForms(name)
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   ' Stopped before act so act runs only once, even when act opens
                                   ' a modal form whose loop keeps pumping ticks.
                                   timer.Stop()
                                   Try
                                       act(f)
                                       ' A form still visible after act counts as a failure and is
                                       ' closed below, so its message loop ends and the test
                                       ' cannot hang.
                                       Check(Not f.Visible, name & " closed")
                                   Catch ex As Exception
                                       ' Keeps the first fault; a later one from an outer form is
                                       ' dropped.
                                       Failure = If(Failure, ex)
                                       If f.Visible Then f.Close()
                                   End Try
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Clicks Settings on the launcher and hands the dialog to act, which must close it.
    ''' </summary>
    Sub WithSettings(ByVal launcher As Form, ByVal act As Action(Of Form))
        ' Clicking Settings blocks until the dialog closes, so this flag tells afterwards whether
        ' the dialog's handler ever ran.
        Dim shown As Boolean = False
        WhenShown("Ustawienia", Sub(d)
                                    shown = True
                                    ' Modal is true only for a form shown with ShowDialog.
                                    Check(d.Modal, "Settings is modal")
                                    act(d)
                                End Sub)
        Click(launcher, "SettingsButton")
        Check(shown, "the Settings dialog opened")
    End Sub

    Sub Click(ByVal form As Form, ByVal button As String)
        ' A missing name gives Nothing and a non-button fails the cast; either exception fails the
        ' test.
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    ' Info and X are wired to MouseClick, which a Button's PerformClick doesn't raise.
    Sub MouseClick(ByVal control As Control)
        ' Calls the protected OnMouseClick through reflection, raising the MouseClick handlers
        ' with a single left click at (1, 1) and no wheel movement.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    ''' <summary>
    ''' Each call is a full launcher run: open Settings, fill it, Save, then leave with Button3, the
    ''' Exit button.
    ''' </summary>
    Sub Save(ByVal resolution As Integer, ByVal name As String, ByVal password As String)
        RunLauncher(Sub(launcher)
                        WithSettings(launcher, Sub(d)
                                                   CType(d.Controls("ResolutionList"), ComboBox).SelectedIndex = resolution
                                                   d.Controls("AdminName").Text = name
                                                   d.Controls("AdminPass").Text = password
                                                   Click(d, "SaveButton")
                                               End Sub)
                        Click(launcher, "Button3")
                    End Sub)
    End Sub

    Sub OpensLauncher()
        Dim launcher = RunLauncher(Sub(f)
                                       Check(TypeOf f Is OtchlanLauncher.Otchłań, "the main form is the launcher")
                                       Check(f.BackgroundImage IsNot Nothing AndAlso CType(f.Controls("PictureBox1"), PictureBox).Image IsNot Nothing, "the logo and background")
                                       Check(CType(f.Controls("MusicOnOff"), CheckBox).Checked, "the Music box is checked")
                                       For Each name In {"Button1", "Button2", "Button3", "Button4", "SettingsButton"}
                                           Check(f.Controls(name).Visible, name & " shows")
                                       Next
                                       Click(f, "Button3")
                                   End Sub)
        ' Only set when the launcher window was handed to act.
        Check(launcher IsNot Nothing, "the launcher showed")
    End Sub

    Sub InfoAndX()
        RunLauncher(Sub(f)
                        Dim info = f.Controls("RichTextBox1"), x = f.Controls("X")
                        Check(Not info.Visible AndAlso Not x.Visible, "the info text starts hidden")
                        MouseClick(f.Controls("Button2"))
                        Check(info.Visible AndAlso x.Visible AndAlso info.Text.Contains("Settings"), "Info shows the text and X")
                        MouseClick(x)
                        Check(Not info.Visible AndAlso Not x.Visible, "X hides both")
                        Click(f, "Button3")
                    End Sub)
    End Sub

    Sub ExitCloses()
        Dim launcher = RunLauncher(Sub(f) Click(f, "Button3"))
        ' The launcher run by the entry point is disposed once it closes, so IsDisposed shows Exit
        ' really closed it.
        Check(launcher.IsDisposed, "Exit closed the launcher")
    End Sub

    Sub StartRunsGame()
        Directory.CreateDirectory(Path.GetDirectoryName(Game))
        ' Puts the built game copy where the launcher looks for it, and deleting the old record
        ' stops a previous run from satisfying the checks.
        File.Copy(Path.Combine(Folder, "DeusEx.exe"), Game, True)
        File.Delete(Record)
        Dim launcher = RunLauncher(Sub(f) Click(f, "Button1"))
        Check(launcher.IsDisposed, "Start closed the launcher")
        ' The game runs as its own process, so this waits up to 100 × 100 ms = 10 s; if no record
        ' appears, ReadAllText throws and the test fails.
        For wait As Integer = 1 To 100
            If File.Exists(Record) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim commandLine As String = File.ReadAllText(Record)
        Check(commandLine.StartsWith(Folder & "\System\DeusEx.exe "), "the game under the launcher's folder ran: " & commandLine)
        ' VB strings don't escape backslashes, so the command line must literally hold doubled
        ' backslashes in both arguments.
        Check(commandLine.EndsWith(" ini=..\\Otchlan\\System\\Otchlan.ini -USERINI=..\\Otchlan\\System\\Otchlan.ini"), "both ini arguments: " & commandLine)
    End Sub

    Sub StartShowsError()
        ' Deleting a file that is already absent doesn't throw.
        File.Delete(Game)
        Dim shown As Boolean = False
        Dim launcher = RunLauncher(Sub(f)
                                       ' Registered inside the launcher's act and before Start is
                                       ' clicked, so the error box is caught by the loop that
                                       ' shows it and closed there.
                                       WhenShown("", Sub(message)
                                                         shown = True
                                                         message.Close()
                                                     End Sub)
                                       Click(f, "Button1")
                                   End Sub)
        Check(shown, "the error was shown")
        Check(launcher.IsDisposed, "the launcher closed all the same")
    End Sub

    Sub SettingsCancel()
        RunLauncher(Sub(launcher)
                        WithSettings(launcher, Sub(d)
                                                   ' Index 16 is the item that SaveWrites expects to
                                                   ' write 1920 × 1080; with Cancel none of it may
                                                   ' reach the file.
                                                   CType(d.Controls("ResolutionList"), ComboBox).SelectedIndex = 16
                                                   d.Controls("AdminName").Text = "Admin"
                                                   Click(d, "CancelButton01")
                                               End Sub)
                        Click(launcher, "Button3")
                    End Sub)
        Check(File.ReadAllText(Ini) = GivenIni, "Cancel wrote nothing")
    End Sub

    Sub SaveWrites()
        Save(16, "Boss", "Secret1")
        ' Replace changes every occurrence, so "ViewportX=640" also rewrites any
        ' FullscreenViewportX=640 line; the admin replacements match only if those keys hold no
        ' value in the given file.
        Dim expected = GivenIni.Replace("ViewportX=640", "ViewportX=1920").Replace("ViewportY=480", "ViewportY=1080").
            Replace("AdminName=", "AdminName=Boss").Replace("AdminPassword=", "AdminPassword=Secret1")
        Check(File.ReadAllText(Ini) = expected, "the four keys under their sections, other lines kept: " & File.ReadAllText(Ini))
    End Sub

    Sub SaveKeepsAdmin()
        Save(0, "Boss", "Secret1")
        ' Item 1 is expected to write a width of 640, and the empty admin boxes must leave Boss
        ' and Secret1 from the first save in place.
        Save(1, "", "")
        Dim written = File.ReadAllLines(Ini)
        Check(written.Contains("AdminName=Boss") AndAlso written.Contains("AdminPassword=Secret1"), "the stored admin keys stay")
        Check(written.Contains("FullscreenViewportX=640"), "the resolution was still written")
    End Sub

    Sub EveryResolution()
        ' count starts at 1 so the loop runs once; the first dialog then sets the real item count,
        ' and each item gets its own dialog and save within one launcher run.
        Dim index As Integer = 0, count As Integer = 1
        RunLauncher(Sub(launcher)
                        Do While index < count
                            Dim size As String() = Nothing
                            WithSettings(launcher, Sub(d)
                                                       Dim list = CType(d.Controls("ResolutionList"), ComboBox)
                                                       count = list.Items.Count
                                                       ' size(0) is compared untrimmed, so an item's text
                                                       ' must have no space before the ×; a space after it
                                                       ' is trimmed below.
                                                       size = list.Items(index).ToString().Split("×"c)
                                                       list.SelectedIndex = index
                                                       Click(d, "SaveButton")
                                                   End Sub)
                            Dim written = File.ReadAllLines(Ini)
                            ' Both keys are checked after each save, e.g. an item "1920×1080" must
                            ' leave FullscreenViewportX=1920 and FullscreenViewportY=1080.
                            Check(written.Contains("FullscreenViewportX=" & size(0)) AndAlso written.Contains("FullscreenViewportY=" & size(1).Trim()),
                                  String.Join("×", size) & " wrote " & String.Join("|", written))
                            index += 1
                        Loop
                        Click(launcher, "Button3")
                    End Sub)
        Check(count = 22, "the list has 22 items")
    End Sub

    Sub SaveToIniRules()
        Dim rules = Path.Combine(Folder, "rules.ini")
        File.Delete(rules)
        ' Sets the shared path that every following SaveToINI call writes to.
        OtchlanLauncher.Launcher.GameLauncher.GetINI(rules)
        OtchlanLauncher.Launcher.GameLauncher.SaveToINI("A", "One", "1")
        Check(File.ReadAllLines(rules).SequenceEqual({"[A]", "One=1"}), "a missing file is made")
        File.WriteAllText(rules, "; top" & vbCrLf & "[A]" & vbCrLf & "one = x" & vbCrLf & "Two=2" & vbCrLf & vbCrLf & "[B]" & vbCrLf & "One=b" & vbCrLf)
        ' "one = x" matches because the key is trimmed and compared without case; the line is
        ' replaced in place, spelled as the caller gave it.
        OtchlanLauncher.Launcher.GameLauncher.SaveToINI("a", "ONE", "1")
        ' Three goes after Two=2 and before the blank line, since the insert point moves only past
        ' non-blank lines of the section.
        OtchlanLauncher.Launcher.GameLauncher.SaveToINI("A", "Three", "3")
        ' With no [C], the section and key are appended at the end, right after One=b, because the
        ' file had no trailing blank line.
        OtchlanLauncher.Launcher.GameLauncher.SaveToINI("C", "Four", "4")
        Check(File.ReadAllLines(rules).SequenceEqual({"; top", "[A]", "ONE=1", "Two=2", "Three=3", "", "[B]", "One=b", "[C]", "Four=4"}),
              "replace in another case, add to the section, add a missing section: " & String.Join("|", File.ReadAllLines(rules)))
    End Sub
End Module
