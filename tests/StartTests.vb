''' <summary>
''' Starts the program and checks the state Form1 is in once start-up ends: the site fields after
''' the fallback, the update result, the trial prompt and the invalid-serial message, the disabled
''' trial buttons and the trial timer, the title, the channel tree, the registry settings and both
''' browser pages. TrialTests shortens that same timer so its tick comes at once, then checks that
''' the tick stops the player, stops itself, shows one message and closes Form1.
''' </summary>
Public Class StartTests
    <Test>
    Public Sub StartFallsBackToTheVendorSiteWaitsForTheUpdateAndKeepsTheTrial()
        Program.Start()
        Dim form1 = Program.Forms.Form1
        Assert.That(form1.wsite, [Is].EqualTo("http://rebrand.vendor.example"))
        Assert.That(form1.rebrandsite, [Is].EqualTo("http://rebrand.vendor.example"))
        Assert.That(Program.UpdateLabel, [Is].EqualTo("You already have the latest version."))
        Assert.That(Program.ChannelsWhileUpdating, [Is].EqualTo(0))
        ' Single() fails unless exactly one prompt was recorded, so a second trial prompt fails
        ' this line too.
        Assert.That(Program.Prompts.Single(), Does.StartWith("This is a trial version of Dont Pay TV"))
        Assert.That(Program.StartMessages, Has.Some.StartsWith("Sorry you have entered an invalid serial number."))
        Assert.That(form1.trial, [Is].True)
        Assert.That({form1.ToolStripButton3.Enabled, form1.ToolStripButton6.Enabled, form1.ToolStripButton7.Enabled}, Has.All.False)
        Assert.That(form1.Timer2.Enabled, [Is].True)
        ' 900000 ms is 15 minutes, the length the trial-end message in TrialTests names.
        Assert.That(form1.Timer2.Interval, [Is].EqualTo(900000))
        ' Stopped so the trial tick cannot close Form1 later in the run.
        form1.Timer2.Stop()
        Assert.That(form1.Text, [Is].EqualTo("Dont Pay TV : TV Channels - Country"))
        Assert.That(form1.TreeView1.Nodes.Count, [Is].GreaterThan(0))
        Dim key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Dont Pay TV\Settings")
        ' Compared with the string "True", so the setting must be stored as text, not as a
        ' Boolean.
        Assert.That(key.GetValue("FirstRun"), [Is].EqualTo("True"))
        ' After the invalid-serial message above, no Serial value may have been written.
        Assert.That(key.GetValue("Serial"), [Is].Null)
        Assert.That(form1.WebBrowser1.DocumentText, Does.Contain("Watch TV and radio"))
        Assert.That(form1.WebBrowser3.DocumentText, Does.Contain("Banner"))
    End Sub
End Class
Public Class TrialTests
    <Test>
    Public Sub TrialEndStopsThePlayerTellsTheUserAndClosesTheProgram()
        Program.Start()
        Dim form1 = Program.Forms.Form1
        Dim closes As Integer = 0
        ' The test's own FormClosing handler records the close and cancels it, so that
        ' Form1_FormClosed's End does not end the test run.
        Dim record As FormClosingEventHandler = Sub(sender, e)
                                                    closes += 1
                                                    e.Cancel = True
                                                End Sub
        AddHandler form1.FormClosing, record
        ' Cleared so Single() below sees only the trial-end message, not those from start-up.
        Program.Messages.Clear()
        ' Any non-empty URL works: the check below only shows that the tick cleared it.
        form1.AxWindowsMediaPlayer1.URL = "mms://streams.tv.example/fr/canalinfo"
        ' A 1 ms interval makes the tick come on the first pump instead of after 15 minutes.
        form1.Timer2.Interval = 1
        form1.Timer2.Start()
        ' The result is kept so the handler is removed before any assert, which could otherwise
        ' fail with it still attached.
        Dim closed As Boolean = Program.Pump(Function() closes > 0)
        RemoveHandler form1.FormClosing, record
        Assert.That(closed, [Is].True)
        Assert.That(form1.Timer2.Enabled, [Is].False)
        Assert.That(form1.AxWindowsMediaPlayer1.URL, [Is].Empty)
        Assert.That(Program.Messages.Single(), Does.StartWith("Your 15 mins trial has ended, You can re-run the program"))
    End Sub
End Class
