''' <summary>
''' UI tests that drive the one shared Form1 through its menu items and tree selection, and check
''' the channel tree, the window title, the player's URL and the message box texts. Program.Start
''' runs the program once for every fixture. Before each test the faves registry key is deleted, the
''' captured messages are cleared and the TV-by-country view is shown. After each test Timer1's
''' interval goes back to 6000 ms, because several tests shorten it. Tree turns the view into one
''' string per heading, so a whole view can be compared as a single array.
''' </summary>
Public Class ChannelTests
    Private form1 As Global.belratec.Form1

    <OneTimeSetUp>
    Public Sub StartProgram()
        Program.Start()
        form1 = Program.Forms.Form1
    End Sub

    <SetUp>
    Public Sub ClearFaves()
        ' Passing False means a missing key raises no error, so the first test and the later ones
        ' all start with no faves.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Dont Pay TV\Faves\", False)
        Program.Messages.Clear()
        ' Later node lookups such as Nodes("France") and Nodes("USA") depend on this view being
        ' the one shown.
        form1.ByCountryToolStripMenuItem.PerformClick()
    End Sub

    <TearDown>
    Public Sub ResetTimer1()
        form1.Timer1.Interval = 6000
    End Sub

    Private Function Tree() As String()
        ' Each heading becomes "heading: child tag, child tag". A top-level node with no children
        ' gives "Metro Music: ", and a Nothing tag gives an empty string through CStr.
        Return form1.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & ": " & String.Join(", ", n.Nodes.Cast(Of TreeNode)().Select(Function(c) c.Text & " " & CStr(c.Tag)))).ToArray()
    End Function

    <Test>
    Public Sub ChannelListsGroupTvByCountryAndCategoryAndRadioByCountry()
        form1.ByCountryToolStripMenuItem.PerformClick()
        Assert.That(form1.Text, [Is].EqualTo("Dont Pay TV : TV Channels - Country"))
        Assert.That(Tree(), [Is].EqualTo({
            "France: Canal Info mms://streams.tv.example/fr/canalinfo, Musique Live mms://streams.tv.example/fr/musiquelive",
            "Germany: Nachrichten Jetzt mms://streams.tv.example/de/nachrichten, Sport Eins mms://streams.tv.example/de/sporteins",
            "United Kingdom: Capital News 24 mms://streams.tv.example/uk/capitalnews, Kids Corner mms://streams.tv.example/uk/kidscorner, Pitchside Sport mms://streams.tv.example/uk/pitchside",
            "USA: Metro Music http://streams.tv.example/us/metromusic.asx"}))

        form1.ByCategoryToolStripMenuItem.PerformClick()
        Assert.That(form1.Text, [Is].EqualTo("Dont Pay TV : TV Channels - Category"))
        ' Cutting each string at its first colon leaves only the heading names.
        Assert.That(Tree().Select(Function(t) t.Substring(0, t.IndexOf(":"))), [Is].EqualTo({"Kids", "Music", "News", "Sports"}))
        ' The category view mixes countries: France's Canal Info and the UK's Capital News 24 both
        ' sit under News.
        Assert.That(Tree()(2), Does.StartWith("News: Canal Info mms://streams.tv.example/fr/canalinfo, Capital News 24 "))

        form1.ByCountryToolStripMenuItem1.PerformClick()
        Assert.That(form1.Text, [Is].EqualTo("Dont Pay TV : Radio Channels - Country"))
        Assert.That(Tree(), [Is].EqualTo({
            "France: Radio Jazz Paris http://streams.radio.example/fr/jazzparis",
            "Germany: Klassik Welle http://streams.radio.example/de/klassik",
            "United Kingdom: Coast FM http://streams.radio.example/uk/coastfm, Talk City http://streams.radio.example/uk/talkcity"}))
    End Sub

    <Test>
    Public Sub PlayingAChannelShowsTheConnectGifForTimer1ThenTheStream()
        Dim shown As String = Nothing
        Dim watch As New Timer With {.Interval = 100, .Enabled = True}
        ' Polling every 100 ms and keeping only the first URL seen catches connect.gif while it is
        ' showing, before the stream replaces it.
        AddHandler watch.Tick, Sub() If shown Is Nothing Then shown = form1.AxWindowsMediaPlayer1.URL
        Dim started As Date = Now
        ' The test expects this assignment to return only when the wait ends, while still letting
        ' timers tick, so the watch can record the buffer gif.
        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("France").Nodes(0)
        watch.Dispose()
        Assert.That(shown, [Is].EqualTo("http://rebrand.vendor.example/online/connect.gif"))
        ' This allows 500 ms of slack, so with the usual 6000 ms interval the wait must last at
        ' least 5500 ms.
        Assert.That((Now - started).TotalMilliseconds, [Is].GreaterThanOrEqualTo(form1.Timer1.Interval - 500))
        Assert.That(form1.AxWindowsMediaPlayer1.URL, [Is].EqualTo("mms://streams.tv.example/fr/canalinfo"))
        Assert.That(form1.Tag, [Is].EqualTo("mms://streams.tv.example/fr/canalinfo"))

        ' A country heading has no stream: selecting it leaves the player as it is.
        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("Germany")
        Assert.That(form1.AxWindowsMediaPlayer1.URL, [Is].EqualTo("mms://streams.tv.example/fr/canalinfo"))

        ' A second channel chosen while the first one's buffer gif shows is the one that plays.
        form1.Timer1.Interval = 1000
        ' The second timer fires 200 ms into the 1000 ms wait and stops itself, so it selects
        ' Musique Live only once. The assertion then shows that the later choice is the one that
        ' plays.
        Dim second As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler second.Tick, Sub()
                                    second.Stop()
                                    form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("France").Nodes(1)
                                End Sub
        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("France").Nodes(0)
        second.Dispose()
        Assert.That(form1.AxWindowsMediaPlayer1.URL, [Is].EqualTo("mms://streams.tv.example/fr/musiquelive"))
    End Sub

    <Test>
    Public Sub FavesAddViewAndRemoveTheSelectedChannel()
        ' A 1 ms interval makes playing almost immediate, so the selections in this test hardly
        ' wait.
        form1.Timer1.Interval = 1
        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("USA").Nodes(0)
        form1.AddSelectedTrackToFavesToolStripMenuItem.PerformClick()
        ' After adding, the tree shows the faves: each channel is a top-level node with no
        ' children, and its tag is the stream URL.
        Assert.That(Tree(), [Is].EqualTo({"Metro Music: "}))
        Assert.That(form1.TreeView1.Nodes(0).Tag, [Is].EqualTo("http://streams.tv.example/us/metromusic.asx"))

        form1.ByCountryToolStripMenuItem.PerformClick()
        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes("France").Nodes(1)
        form1.AddSelectedTrackToFavesToolStripMenuItem.PerformClick()
        form1.ByCountryToolStripMenuItem.PerformClick()
        form1.ViewTheFavesToolStripMenuItem.PerformClick()
        ' EquivalentTo ignores order, so the order in which faves are listed is not tested.
        Assert.That(form1.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text), [Is].EquivalentTo({"Metro Music", "Musique Live"}))

        form1.TreeView1.SelectedNode = form1.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Metro Music")
        form1.RemoveSelectedFromFavesToolStripMenuItem.PerformClick()
        Assert.That(Tree(), [Is].EqualTo({"Musique Live: "}))
        ' No message box was answered during this test.
        Assert.That(Program.Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub FavesSayWhatIsMissing()
        form1.ViewTheFavesToolStripMenuItem.PerformClick()
        ' With no faves stored and nothing selected, each of the three clicks raises exactly one
        ' box, in the order listed below.
        form1.TreeView1.SelectedNode = Nothing
        form1.AddSelectedTrackToFavesToolStripMenuItem.PerformClick()
        form1.RemoveSelectedFromFavesToolStripMenuItem.PerformClick()
        Assert.That(Program.Messages, [Is].EqualTo({
            "You must add some channels to the faves" & vbCrLf & "before you can view them",
            "You must select a channel before you can" & vbCrLf & "add it to faves",
            "You must select a faves channel before you can" & vbCrLf & "delete it from faves"}))
    End Sub
End Class
