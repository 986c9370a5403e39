''' <summary>
''' A form that loads a list of videos from a web feed into TreeView1 and plays the chosen one in a
''' page hosted by WebBrowser1. Load, the search button and every menu item call GetYTFeed, which
''' builds a feed URL from a search text and a feed kind. It streams the XML and adds one node per
''' title and Flash URL pair, with the URL as the node's Tag. Selecting a node swaps the URL into
''' the page text, and swffile keeps the string last written there so the next selection can find
''' it. Closing the form shows Form1 again.
''' </summary>
Public Class YT_Video
    ''' <summary>
    ''' On the first selection every occurrence of this text in the loaded page is replaced. After
    ''' that the field holds the previous video URL. For example, selecting A turns "swffile" into
    ''' A, then selecting B turns A into B. If the page lacks the text, Replace changes nothing.
    ''' </summary>
    Dim swffile As String = "swffile"
    Private Sub YT_Video_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Shows Form1 again when this form closes. Any error from this call or the next is
            ' shown in a message box rather than thrown.
            Form1.Show()
            Functions.DisplayChannels("country", "tv")
        Catch ex As Exception
            MsgBox("YT_Video_FormClosed-Error: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub YT_Video_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the Try, so a failed feed is reported by GetYTFeed's own catch and the rest
        ' of Load still runs.
        Call GetYTFeed("", "top_rated")
        Try
            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser2.ScriptErrorsSuppressed = True
            Me.Text = TopRatedVideosToolStripMenuItem.Text
            WebBrowser1.IsWebBrowserContextMenuEnabled = False
            ' The local player page must finish loading before any node is selected, because
            ' AfterSelect edits its DocumentText.
            WebBrowser1.Navigate(Application.StartupPath & "\YT_flp.htm")
            ' Pumps messages until the page is complete, so menu clicks and other events can run
            ' while Load waits.
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
            ' The banner page is built from Form1's site address.
            WebBrowser2.Navigate(Form1.wsite & "/banners.php")
            ' Reuses the image already shown on Form1.
            PictureBox2.Image = Form1.PictureBox1.Image
        Catch ex As Exception
            MsgBox("YT_Video_Load-Error: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Starts from the current page, which holds whichever URL was written last.
            Dim page As String = WebBrowser1.DocumentText
            ' The URL is HTML-encoded before it goes into the page, so an "&" in its query string
            ' is written as "&amp;". A node with no Tag throws here and is reported by the catch
            ' below. GetYTFeed always sets a Tag.
            Dim vurl As String = System.Net.WebUtility.HtmlEncode(e.Node.Tag.ToString())
            ' Replace changes every match, not just the first, so the page may carry the URL in
            ' several places.
            page = page.Replace(swffile, vurl)
            ' Setting DocumentText reloads the browser with the edited page, which starts the new
            ' video.
            WebBrowser1.DocumentText = page
            ' Keeps the new URL in step with the page so the next Replace can find it.
            swffile = vurl
            Label1.Text = e.Node.Text
        Catch ex As Exception
            MsgBox("YT_Video_TreeView1_AfterSelect: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' GetYTFeed catches its own errors, so the caption below changes even if the search fails.
        ' An empty box sends an empty query.
        Call GetYTFeed(TextBox1.Text, "search")
        Try
            Me.Text = "Search : " & TextBox1.Text
        Catch ex As Exception
            MsgBox("YT_Video_Button1_Click-Error: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub TopRatedVideosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopRatedVideosToolStripMenuItem.Click
        ' The pattern for each menu item: load a feed, then set the caption to the item's text
        ' whether or not the load worked.
        Call GetYTFeed("", "top_rated")
        Me.Text = TopRatedVideosToolStripMenuItem.Text
    End Sub

    Private Sub TopFavoriteVideosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopFavoriteVideosToolStripMenuItem.Click
        Call GetYTFeed("", "top_favorites")
        Me.Text = TopFavoriteVideosToolStripMenuItem.Text
    End Sub

    Private Sub MostViewedVideosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostViewedVideosToolStripMenuItem.Click
        Call GetYTFeed("", "most_viewed")
        Me.Text = MostViewedVideosToolStripMenuItem.Text
    End Sub

    Private Sub HorrorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorrorToolStripMenuItem.Click
        ' For category searches, spaces become path separators, giving
        ' "videos/-/horror/movie/trailer?".
        Call GetYTFeed("horror movie trailer", "catsearch")
        Me.Text = HorrorToolStripMenuItem.Text
    End Sub

    Private Sub ComedyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComedyToolStripMenuItem.Click
        Call GetYTFeed("comedy movie trailer", "catsearch")
        Me.Text = ComedyToolStripMenuItem.Text
    End Sub

    Private Sub EntertainmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntertainmentToolStripMenuItem.Click
        Call GetYTFeed("entertainment movie trailer", "catsearch")
        Me.Text = EntertainmentToolStripMenuItem.Text
    End Sub

    Private Sub GetYTFeed(ByVal vsearch As String, ByVal vtype As String)
        Dim XMLfile As Xml.XmlTextReader = Nothing
        Try
            ' Every feed URL starts here and ends with the fixed paging suffix added below.
            Dim start As String = "http://gdata.youtube.com/feeds/api/"
            If vtype = "search" Then
                ' The search text is URL-encoded: spaces become "+", and "&", "#" or "%" are escaped.
                start = start & "videos?vq=" & System.Net.WebUtility.UrlEncode(vsearch) & "&"
            ElseIf vtype = "catsearch" Then
                ' Only spaces are changed here; the text is not URL-encoded. "Autos Vehicles"
                ' gives "videos/-/Autos/Vehicles?".
                start = start & "videos/-/" & vsearch.Replace(" ", "/") & "?"
            Else
                ' Any other kind names a standard feed for today. For example, "top_rated" becomes
                ' ".../standardfeeds/top_rated?time=today&start-index=1&max-results=25".
                start = start & "standardfeeds/" & vtype & "?time=today&"
            End If
            ' Requests only the first page of up to 25 entries.
            start = start & "start-index=1&max-results=25"
            ' The reader fetches the URL itself, and the call runs on the UI thread, so the form
            ' waits while the feed downloads.
            XMLfile = New Xml.XmlTextReader(start)
            XMLfile.WhitespaceHandling = Xml.WhitespaceHandling.None
            ' A DTD in the feed is skipped rather than processed.
            XMLfile.DtdProcessing = Xml.DtdProcessing.Ignore

            ' From here a failure leaves the list empty or partly filled. The catch closes the
            ' reader and shows a message.
            TreeView1.Nodes.Clear()
            Dim vtitle As String = ""
            Dim vfile As String = ""
            ' A title and a Flash URL may arrive in either order. A node is added once both are
            ' set, then both are reset for the next pair, and again at each entry's start and end.
            While XMLfile.Read()
                ' Name matches both start and end tags. For media:content on an end tag,
                ' GetAttribute finds no type, so only start tags set vfile.
                Select Case XMLfile.Name
                    Case "entry"
                        ' An entry with no Flash URL leaves its title here, so it is dropped.
                        vtitle = ""
                        vfile = ""
                    Case "media:content"
                        ' Only Flash media is kept. If an entry has several Flash entries before
                        ' its title, the last one read wins.
                        If XMLfile.GetAttribute("type") = "application/x-shockwave-flash" Then
                            vfile = XMLfile.GetAttribute("url")
                        End If
                    Case "media:title"
                        ' ReadString leaves the reader on the title's end tag, so the loop's Read
                        ' goes on to the node after it, which may be the Flash URL.
                        vtitle = XMLfile.ReadString()
                End Select
                ' The node is added as soon as the second of the pair arrives, whichever order
                ' they come in.
                If vtitle <> "" And vfile <> "" Then
                    ' Nodes.Add returns the new node, and its Tag holds the URL that AfterSelect
                    ' writes into the page.
                    TreeView1.Nodes.Add(vtitle).Tag = vfile
                    vtitle = ""
                    vfile = ""
                End If
            End While
            ' Closed here on success; the catch closes it on failure.
            XMLfile.Close()
            ' Sorting by text means the list is alphabetical, not in feed order.
            TreeView1.Sort()
        Catch ex As Exception
            If XMLfile IsNot Nothing Then XMLfile.Close() ' a failed read still releases the feed's connection
            MsgBox("YT_Video_GetYTFeed-Error: " & ex.Message & vbCr)
        End Try
    End Sub

    Private Sub AnimationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimationToolStripMenuItem.Click
        ' A single-word category gives "videos/-/Animation?".
        Call GetYTFeed("Animation", "catsearch")
        Me.Text = AnimationToolStripMenuItem.Text
    End Sub

    Private Sub AutosVehiclesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutosVehiclesToolStripMenuItem.Click
        Call GetYTFeed("Autos Vehicles", "catsearch")
        Me.Text = AutosVehiclesToolStripMenuItem.Text
    End Sub

    Private Sub ComedyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComedyToolStripMenuItem1.Click
        Call GetYTFeed("Comedy", "catsearch")
        Me.Text = ComedyToolStripMenuItem1.Text
    End Sub

    Private Sub EntertainmentToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntertainmentToolStripMenuItem1.Click
        Call GetYTFeed("Entertainment", "catsearch")
        Me.Text = EntertainmentToolStripMenuItem1.Text
    End Sub

    Private Sub HomeVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeVideoToolStripMenuItem.Click
        Call GetYTFeed("Home Video", "catsearch")
        Me.Text = HomeVideoToolStripMenuItem.Text
    End Sub

    Private Sub MusicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MusicToolStripMenuItem.Click
        Call GetYTFeed("Music", "catsearch")
        Me.Text = MusicToolStripMenuItem.Text
    End Sub

    Private Sub NewsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewsToolStripMenuItem.Click
        Call GetYTFeed("News", "catsearch")
        Me.Text = NewsToolStripMenuItem.Text
    End Sub

    Private Sub PetsAnimalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PetsAnimalsToolStripMenuItem.Click
        Call GetYTFeed("Pets Animals", "catsearch")
        Me.Text = PetsAnimalsToolStripMenuItem.Text
    End Sub

    Private Sub SportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SportsToolStripMenuItem.Click
        Call GetYTFeed("Sports", "catsearch")
        Me.Text = SportsToolStripMenuItem.Text
    End Sub

    ''' <summary>
    ''' This item loads the "Stunts" category.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Call GetYTFeed("Stunts", "catsearch")
        Me.Text = ToolStripMenuItem2.Text
    End Sub

    Private Sub ActionAdventureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionAdventureToolStripMenuItem.Click
        ' Multi-word names gain one path segment per word, as in
        ' "videos/-/Action/Adventure/Trailer?".
        Call GetYTFeed("Action Adventure Trailer", "catsearch")
        Me.Text = ActionAdventureToolStripMenuItem.Text
    End Sub

    Private Sub AnimationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimationToolStripMenuItem1.Click
        Call GetYTFeed("Animation Trailer", "catsearch")
        Me.Text = AnimationToolStripMenuItem1.Text
    End Sub

    Private Sub DocumentaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentaryToolStripMenuItem.Click
        Call GetYTFeed("Documentary Trailer", "catsearch")
        Me.Text = DocumentaryToolStripMenuItem.Text
    End Sub

    Private Sub DramaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DramaToolStripMenuItem.Click
        Call GetYTFeed("Drama Trailer", "catsearch")
        Me.Text = DramaToolStripMenuItem.Text
    End Sub

    Private Sub FamilyKidsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FamilyKidsToolStripMenuItem.Click
        Call GetYTFeed("Family Kids Trailer", "catsearch")
        Me.Text = FamilyKidsToolStripMenuItem.Text
    End Sub

    Private Sub MysterySuspenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MysterySuspenseToolStripMenuItem.Click
        Call GetYTFeed("Mystery Suspense Trailer", "catsearch")
        Me.Text = MysterySuspenseToolStripMenuItem.Text
    End Sub

    Private Sub RomanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RomanceToolStripMenuItem.Click
        Call GetYTFeed("Romance Trailer", "catsearch")
        Me.Text = RomanceToolStripMenuItem.Text
    End Sub

    Private Sub SciFiFantasyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SciFiFantasyToolStripMenuItem.Click
        Call GetYTFeed("Science Fiction Fantasy Trailer", "catsearch")
        Me.Text = SciFiFantasyToolStripMenuItem.Text
    End Sub

    Private Sub TelevisionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelevisionToolStripMenuItem.Click
        Call GetYTFeed("Television Trailer", "catsearch")
        Me.Text = TelevisionToolStripMenuItem.Text
    End Sub

    Private Sub WarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WarToolStripMenuItem.Click
        Call GetYTFeed("War Trailer", "catsearch")
        Me.Text = WarToolStripMenuItem.Text
    End Sub

    Private Sub WesternToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WesternToolStripMenuItem.Click
        Call GetYTFeed("Western Trailer", "catsearch")
        Me.Text = WesternToolStripMenuItem.Text
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Closing here raises FormClosed, which shows Form1 again.
        Me.Close()
    End Sub
End Class
