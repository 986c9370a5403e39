''' <summary>
''' Checks the Update button against a published site folder. The program starts once, and before
''' each test the site offers version 1.1 while the local copy says 1.0; after each test the data is
''' restored. Update() clicks the button, pumps until the form shows its result or changes its
''' title, then closes it. The tests cover a newer version replacing both channel lists, an equal
''' version or an unreadable site file leaving them alone, and an archive that cannot be unpacked
''' leaving ver.txt at 1.0 so a later Update retries.
''' </summary>
Public Class UpdateTests
    <OneTimeSetUp>
    Public Sub StartProgram()
        Program.Start()
    End Sub

    ''' <summary>
    ''' Each test starts with the site one version ahead, so Update has something to fetch unless a
    ''' test changes either side.
    ''' </summary>
    <SetUp>
    Public Sub Publish()
        Program.Messages.Clear()
        File.WriteAllText(Path.Combine(Program.Site, "v.txt"), "1.1")
        File.WriteAllText(Program.Beside("ver.txt"), "1.0")
    End Sub

    <TearDown>
    Public Sub Restore()
        ' A TearDown runs after every test that passed SetUp, failed or not, so channel files
        ' changed by one test never reach the next.
        Program.RestoreData()
    End Sub

    ''' <summary>Clicks Update and waits until the update form has done its work.</summary>
    Private Function Update() As Global.belratec.UpdateForm
        Program.Forms.Form1.ToolStripButton5.PerformClick()
        Dim form = Program.Forms.UpdateForm
        ' Success shows Label4; the error cases leave it hidden and end the wait through the title
        ' check or by Pump giving up.
        Program.Pump(Function() form.Label4.Visible Or form.Text <> "Update")
        ' Closed before returning: callers read only Label4 and its text afterwards.
        form.Close()
        Return form
    End Function

    <Test>
    Public Sub UpdateReplacesTheChannelListsWhenTheSiteHasANewerVersion()
        Dim form = Update()
        Assert.That(form.Label4.Text, [Is].EqualTo("You Now Have The Latest Version."))
        Assert.That(File.ReadAllText(Program.Beside("ver.txt")), [Is].EqualTo("1.1"))
        Assert.That(File.ReadAllText(Program.Beside("tvchannels.xml")), [Is].EqualTo(File.ReadAllText(Path.Combine(Program.Site, "tvchannels.xml"))))
        Assert.That(File.ReadAllText(Program.Beside("radiochannels.xml")), [Is].EqualTo(File.ReadAllText(Path.Combine(Program.Site, "radiochannels.xml"))))
        Assert.That(File.Exists(Program.Beside("tvradio")), [Is].False)
        ' The country view is rebuilt from the new tvchannels.xml, so its first Spain channel must
        ' come from the published list.
        Program.Forms.Form1.ByCountryToolStripMenuItem.PerformClick()
        Assert.That(Program.Forms.Form1.TreeView1.Nodes("Spain").Nodes(0).Text, [Is].EqualTo("Ciudad TV"))
    End Sub

    <Test>
    Public Sub UpdateSaysWhenTheVersionIsTheSameOrAFileCannotBeReadAndRetriesAFailedUnpack()
        ' Local version set equal to the site's 1.1, so Update has nothing newer and must leave
        ' tvchannels.xml unchanged.
        File.WriteAllText(Program.Beside("ver.txt"), "1.1")
        Dim before As String = File.ReadAllText(Program.Beside("tvchannels.xml"))
        Assert.That(Update().Label4.Text, [Is].EqualTo("You already have the latest version."))
        Assert.That(File.ReadAllText(Program.Beside("tvchannels.xml")), [Is].EqualTo(before))

        ' With v.txt gone the site version cannot be read, which must end in one UpdateForm-Error
        ' message and no result label.
        File.Delete(Path.Combine(Program.Site, "v.txt"))
        Dim form = Update()
        Assert.That(Program.Messages.Single(), Does.StartWith("UpdateForm-Error: "))
        Assert.That(form.Label4.Visible, [Is].False)
        Assert.That(File.ReadAllText(Program.Beside("tvchannels.xml")), [Is].EqualTo(before))

        ' An archive that cannot be unpacked leaves ver.txt as it was, so the next Update tries again.
        Publish()
        File.WriteAllText(Path.Combine(Program.Site, "tvradio.rar"), "not an archive")
        Update()
        ' Removed at once so the retry below no longer finds the broken archive.
        File.Delete(Path.Combine(Program.Site, "tvradio.rar"))
        Assert.That(Program.Messages.Single(), Does.StartWith("UpdateForm-Error: "))
        Assert.That(File.ReadAllText(Program.Beside("ver.txt")), [Is].EqualTo("1.0"))
        Assert.That(Update().Label4.Text, [Is].EqualTo("You Now Have The Latest Version."))
        Assert.That(File.ReadAllText(Program.Beside("tvchannels.xml")), [Is].EqualTo(File.ReadAllText(Path.Combine(Program.Site, "tvchannels.xml"))))
    End Sub
End Class
