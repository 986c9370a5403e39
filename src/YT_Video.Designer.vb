<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YT_Video
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutosVehiclesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComedyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntertainmentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PetsAnimalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MostViewedVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopRatedVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopFavoriteVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoviesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComedyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntertainmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionAdventureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnimationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DramaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamilyKidsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MysterySuspenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RomanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SciFiFantasyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelevisionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WesternToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label1.Location = New System.Drawing.Point(251, 375)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Video Title : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(251, 51)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(432, 324)
        Me.WebBrowser1.TabIndex = 18
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(251, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(147, 20)
        Me.TextBox1.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(404, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Search Videos"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(12, 23)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowPlusMinus = False
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(230, 367)
        Me.TreeView1.TabIndex = 15
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MoviesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(694, 27)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimationToolStripMenuItem, Me.AutosVehiclesToolStripMenuItem, Me.ComedyToolStripMenuItem1, Me.EntertainmentToolStripMenuItem1, Me.HomeVideoToolStripMenuItem, Me.MusicToolStripMenuItem, Me.NewsToolStripMenuItem, Me.PetsAnimalsToolStripMenuItem, Me.SportsToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.MostViewedVideosToolStripMenuItem, Me.TopRatedVideosToolStripMenuItem, Me.TopFavoriteVideosToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(113, 23)
        Me.ToolStripMenuItem1.Text = "General Videos"
        '
        'AnimationToolStripMenuItem
        '
        Me.AnimationToolStripMenuItem.Name = "AnimationToolStripMenuItem"
        Me.AnimationToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.AnimationToolStripMenuItem.Text = "Animation"
        '
        'AutosVehiclesToolStripMenuItem
        '
        Me.AutosVehiclesToolStripMenuItem.Name = "AutosVehiclesToolStripMenuItem"
        Me.AutosVehiclesToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.AutosVehiclesToolStripMenuItem.Text = "Autos and Vehicles"
        '
        'ComedyToolStripMenuItem1
        '
        Me.ComedyToolStripMenuItem1.Name = "ComedyToolStripMenuItem1"
        Me.ComedyToolStripMenuItem1.Size = New System.Drawing.Size(203, 24)
        Me.ComedyToolStripMenuItem1.Text = "Comedy"
        '
        'EntertainmentToolStripMenuItem1
        '
        Me.EntertainmentToolStripMenuItem1.Name = "EntertainmentToolStripMenuItem1"
        Me.EntertainmentToolStripMenuItem1.Size = New System.Drawing.Size(203, 24)
        Me.EntertainmentToolStripMenuItem1.Text = "Entertainment"
        '
        'HomeVideoToolStripMenuItem
        '
        Me.HomeVideoToolStripMenuItem.Name = "HomeVideoToolStripMenuItem"
        Me.HomeVideoToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.HomeVideoToolStripMenuItem.Text = "Home Video"
        '
        'MusicToolStripMenuItem
        '
        Me.MusicToolStripMenuItem.Name = "MusicToolStripMenuItem"
        Me.MusicToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.MusicToolStripMenuItem.Text = "Music"
        '
        'NewsToolStripMenuItem
        '
        Me.NewsToolStripMenuItem.Name = "NewsToolStripMenuItem"
        Me.NewsToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.NewsToolStripMenuItem.Text = "News"
        '
        'PetsAnimalsToolStripMenuItem
        '
        Me.PetsAnimalsToolStripMenuItem.Name = "PetsAnimalsToolStripMenuItem"
        Me.PetsAnimalsToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.PetsAnimalsToolStripMenuItem.Text = "Pets and Animals"
        '
        'SportsToolStripMenuItem
        '
        Me.SportsToolStripMenuItem.Name = "SportsToolStripMenuItem"
        Me.SportsToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.SportsToolStripMenuItem.Text = "Sports"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 24)
        Me.ToolStripMenuItem2.Text = "Stunts"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'MostViewedVideosToolStripMenuItem
        '
        Me.MostViewedVideosToolStripMenuItem.Name = "MostViewedVideosToolStripMenuItem"
        Me.MostViewedVideosToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.MostViewedVideosToolStripMenuItem.Text = "Most Viewed Videos"
        '
        'TopRatedVideosToolStripMenuItem
        '
        Me.TopRatedVideosToolStripMenuItem.Name = "TopRatedVideosToolStripMenuItem"
        Me.TopRatedVideosToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.TopRatedVideosToolStripMenuItem.Text = "Top Rated Videos"
        '
        'TopFavoriteVideosToolStripMenuItem
        '
        Me.TopFavoriteVideosToolStripMenuItem.Name = "TopFavoriteVideosToolStripMenuItem"
        Me.TopFavoriteVideosToolStripMenuItem.Size = New System.Drawing.Size(203, 24)
        Me.TopFavoriteVideosToolStripMenuItem.Text = "Top Favorite Videos"
        '
        'MoviesToolStripMenuItem
        '
        Me.MoviesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HorrorToolStripMenuItem, Me.ComedyToolStripMenuItem, Me.EntertainmentToolStripMenuItem, Me.ActionAdventureToolStripMenuItem, Me.AnimationToolStripMenuItem1, Me.DocumentaryToolStripMenuItem, Me.DramaToolStripMenuItem, Me.FamilyKidsToolStripMenuItem, Me.MysterySuspenseToolStripMenuItem, Me.RomanceToolStripMenuItem, Me.SciFiFantasyToolStripMenuItem, Me.TelevisionToolStripMenuItem, Me.WarToolStripMenuItem, Me.WesternToolStripMenuItem})
        Me.MoviesToolStripMenuItem.Name = "MoviesToolStripMenuItem"
        Me.MoviesToolStripMenuItem.Size = New System.Drawing.Size(106, 23)
        Me.MoviesToolStripMenuItem.Text = "Movie Trailers"
        '
        'HorrorToolStripMenuItem
        '
        Me.HorrorToolStripMenuItem.Name = "HorrorToolStripMenuItem"
        Me.HorrorToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.HorrorToolStripMenuItem.Text = "Horror"
        '
        'ComedyToolStripMenuItem
        '
        Me.ComedyToolStripMenuItem.Name = "ComedyToolStripMenuItem"
        Me.ComedyToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.ComedyToolStripMenuItem.Text = "Comedy"
        '
        'EntertainmentToolStripMenuItem
        '
        Me.EntertainmentToolStripMenuItem.Name = "EntertainmentToolStripMenuItem"
        Me.EntertainmentToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.EntertainmentToolStripMenuItem.Text = "Entertainment"
        '
        'ActionAdventureToolStripMenuItem
        '
        Me.ActionAdventureToolStripMenuItem.Name = "ActionAdventureToolStripMenuItem"
        Me.ActionAdventureToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.ActionAdventureToolStripMenuItem.Text = "Action Adventure"
        '
        'AnimationToolStripMenuItem1
        '
        Me.AnimationToolStripMenuItem1.Name = "AnimationToolStripMenuItem1"
        Me.AnimationToolStripMenuItem1.Size = New System.Drawing.Size(189, 24)
        Me.AnimationToolStripMenuItem1.Text = "Animation"
        '
        'DocumentaryToolStripMenuItem
        '
        Me.DocumentaryToolStripMenuItem.Name = "DocumentaryToolStripMenuItem"
        Me.DocumentaryToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.DocumentaryToolStripMenuItem.Text = "Documentary"
        '
        'DramaToolStripMenuItem
        '
        Me.DramaToolStripMenuItem.Name = "DramaToolStripMenuItem"
        Me.DramaToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.DramaToolStripMenuItem.Text = "Drama"
        '
        'FamilyKidsToolStripMenuItem
        '
        Me.FamilyKidsToolStripMenuItem.Name = "FamilyKidsToolStripMenuItem"
        Me.FamilyKidsToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.FamilyKidsToolStripMenuItem.Text = "Family Kids"
        '
        'MysterySuspenseToolStripMenuItem
        '
        Me.MysterySuspenseToolStripMenuItem.Name = "MysterySuspenseToolStripMenuItem"
        Me.MysterySuspenseToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.MysterySuspenseToolStripMenuItem.Text = "Mystery Suspense"
        '
        'RomanceToolStripMenuItem
        '
        Me.RomanceToolStripMenuItem.Name = "RomanceToolStripMenuItem"
        Me.RomanceToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.RomanceToolStripMenuItem.Text = "Romance"
        '
        'SciFiFantasyToolStripMenuItem
        '
        Me.SciFiFantasyToolStripMenuItem.Name = "SciFiFantasyToolStripMenuItem"
        Me.SciFiFantasyToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.SciFiFantasyToolStripMenuItem.Text = "Sci-Fi Fantasy"
        '
        'TelevisionToolStripMenuItem
        '
        Me.TelevisionToolStripMenuItem.Name = "TelevisionToolStripMenuItem"
        Me.TelevisionToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.TelevisionToolStripMenuItem.Text = "Television"
        '
        'WarToolStripMenuItem
        '
        Me.WarToolStripMenuItem.Name = "WarToolStripMenuItem"
        Me.WarToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.WarToolStripMenuItem.Text = "War"
        '
        'WesternToolStripMenuItem
        '
        Me.WesternToolStripMenuItem.Name = "WesternToolStripMenuItem"
        Me.WesternToolStripMenuItem.Size = New System.Drawing.Size(189, 24)
        Me.WesternToolStripMenuItem.Text = "Western"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(493, 4)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(190, 46)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'WebBrowser2
        '
        Me.WebBrowser2.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser2.Location = New System.Drawing.Point(103, 398)
        Me.WebBrowser2.Margin = New System.Windows.Forms.Padding(2)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(498, 76)
        Me.WebBrowser2.TabIndex = 22
        Me.WebBrowser2.Url = New System.Uri("http://www.banner-host.example/banners.htm", System.UriKind.Absolute)
        '
        'YT_Video
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 480)
        Me.Controls.Add(Me.WebBrowser2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(710, 518)
        Me.MinimumSize = New System.Drawing.Size(710, 518)
        Me.Name = "YT_Video"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "YT_Video"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopRatedVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopFavoriteVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MostViewedVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoviesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorrorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComedyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntertainmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntertainmentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComedyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutosVehiclesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PetsAnimalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActionAdventureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DramaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamilyKidsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MysterySuspenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RomanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SciFiFantasyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelevisionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WesternToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
End Class
