''' <summary>
''' Drives the video window and the extras window after a single start. Open shows YT_Video and
''' hides Form1, as Form1's disabled button would, and Titles reads the tree's node texts in display
''' order. The first test goes through the top-rated list, two categories and two searches, then
''' clicks the logo back to Form1. The second selects nodes and reads the player page and Label1
''' that each selection rewrites. The third shows that the extras window only navigates when its
''' title is "Extras".
''' </summary>
Public Class VideoTests
    <OneTimeSetUp>
    Public Sub StartProgram()
        Program.Start()
    End Sub

    ''' <summary>
    ''' Kept in display order, so comparisons check order as well as content.
    ''' </summary>
    Private Function Titles(video As Global.belratec.YT_Video) As String()
        Return video.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>Opens the video window as Form1's Videos/Trailers button does: it is disabled in the trial.</summary>
    Private Function Open() As Global.belratec.YT_Video
        Dim video = Program.Forms.YT_Video
        video.Show()
        ' Hidden so the logo test below can show that Form1 is brought back.
        Program.Forms.Form1.Hide()
        Return video
    End Function

    <Test>
    Public Sub VideosListTopRatedCategoriesAndSearchesAndTheLogoBringsForm1Back()
        Dim video = Open()
        Assert.That(video.Text, [Is].EqualTo("Top Rated Videos"))
        ' Compared with a current-culture sorted copy of itself, so the list must already be in
        ' that order.
        Assert.That(Titles(video), [Is].EqualTo(Titles(video).OrderBy(Function(t) t, StringComparer.CurrentCulture).ToArray()))
        Assert.That(Titles(video).Length, [Is].EqualTo(23))

        video.HorrorToolStripMenuItem.PerformClick()
        Assert.That(video.Text, [Is].EqualTo("Horror"))
        Assert.That(Titles(video), [Is].EqualTo({"Night of the Hollow Trailer"}))

        video.PetsAnimalsToolStripMenuItem.PerformClick()
        Assert.That(Titles(video), [Is].EqualTo({"Cats versus cucumbers", "Puppy learns to swim"}))

        video.TextBox1.Text = "cat funny"
        video.Button1.PerformClick()
        Assert.That(video.Text, [Is].EqualTo("Search : cat funny"))
        Assert.That(Titles(video), [Is].EqualTo({"Cats versus cucumbers"}))
        ' The Tag holds the raw URL with a plain &, which the player page in the next test writes
        ' as &amp;.
        Assert.That(video.TreeView1.Nodes(0).Tag, [Is].EqualTo("http://videos.example/v/cat001?fs=1&hl=en"))

        ' A video with no Flash URL is left out, and a Flash URL after its title is kept.
        video.TextBox1.Text = "timelapse"
        ' The expected pair shows both rules at once: the timelapse entry with no Flash URL is
        ' missing, and one whose URL follows its title still gets its Tag.
        video.Button1.PerformClick()
        Assert.That(video.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & " " & CStr(n.Tag)), [Is].EqualTo({
            "Canal timelapse http://videos.example/v/can023?fs=1&hl=en",
            "Lighthouse timelapse http://videos.example/v/lig024?fs=1&hl=en"}))

        ' The country view is chosen while Form1 is hidden; the checks below expect Form1 to come
        ' back showing it.
        Program.Forms.Form1.ByCountryToolStripMenuItem1.PerformClick()
        ' Invoked through reflection because PictureBox has no PerformClick; OnClick raises Click
        ' as a user's click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(video.PictureBox2, {EventArgs.Empty})
        Assert.That(video.IsDisposed, [Is].True)
        Assert.That(Program.Forms.Form1.Visible, [Is].True)
        Assert.That(Program.Forms.Form1.Text, [Is].EqualTo("Dont Pay TV : TV Channels - Country"))
        Assert.That(Program.Forms.Form1.TreeView1.Nodes("USA"), [Is].Not.Null)
    End Sub

    <Test>
    Public Sub SelectingAVideoWritesItsEncodedUrlIntoThePlayerPageAndItsTitleIntoLabel1()
        Dim video = Open()
        ' Setting SelectedNode raises the tree's selection events, so the page is rewritten
        ' without any user input.
        video.TreeView1.SelectedNode = video.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Street piano session")
        ' The & in the Tag must come out as &amp; inside the embed attribute, and no swffile
        ' parameter may appear.
        Assert.That(video.WebBrowser1.DocumentText, Does.Contain("<embed src=""http://videos.example/v/mus007?fs=1&amp;hl=en"""))
        Assert.That(video.WebBrowser1.DocumentText, Does.Not.Contain("swffile"))
        Assert.That(video.Label1.Text, [Is].EqualTo("Street piano session"))

        video.TreeView1.SelectedNode = video.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Rooftop bike stunts")
        Assert.That(video.WebBrowser1.DocumentText, Does.Contain("<embed src=""http://videos.example/v/stu010?fs=1&amp;hl=en"""))
        ' Each selection replaces the whole page, so the previous video's id is gone.
        Assert.That(video.WebBrowser1.DocumentText, Does.Not.Contain("mus007"))
        Assert.That(video.Label1.Text, [Is].EqualTo("Rooftop bike stunts"))
        video.Close()
    End Sub

    <Test>
    Public Sub ExtrasLoadTheSitesPageForTheAppOnlyWhenTitledExtras()
        Dim extras = Program.Forms.ExtrasForm
        ' Set before Show because the form decides from its title, when shown, whether to load the
        ' page.
        extras.Text = "Extras"
        extras.Show()
        ' The page address is the site root followed by the app's name as the id.
        Assert.That(extras.WebBrowser1.Url.ToString(), [Is].EqualTo("http://rebrand.vendor.example/dratero_ext.php?id=Dont Pay TV"))
        Assert.That(extras.WebBrowser1.DocumentText, Does.Contain("<h1>Extras for Dont Pay TV</h1>"))
        extras.Close()

        ' Fetched again after Close; this one is shown without the "Extras" title, so its browser
        ' stays hidden.
        extras = Program.Forms.ExtrasForm
        extras.Show()
        Assert.That(extras.WebBrowser1.Visible, [Is].False)
        extras.Close()
    End Sub
End Class
