Public Class Form1
    Public trial As Boolean = True
    Public curver As String = ""
    Public ti As Boolean = False
    Public wsite As String = "belratec.example"
    Public rebrandsite As Object = wsite
    Public appname As String = "Dont Pay TV"
    Public sn As String = "YOUR-SERIAL-NUMBER"

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        End ' used to immediatley quit the program
    End Sub
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DomainCheck.Show() ' show the domain check form
        ' Page and link URLs below are built from rebrandsite, so it is set before any navigation.
        rebrandsite = wsite
        Try

            Dim mainkey As Microsoft.Win32.RegistryKey 'we declare a new reg key
            ' CreateSubKey opens the key if it exists and creates it otherwise.
            mainkey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\" & appname & "\Settings", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree) 'we obviously will need to create a registry folder to save our stuff too ;)
            ' FirstRun is written as the string "True", which converts to True here. So the update
            ' form is shown only when the value is missing.
            If mainkey.GetValue("FirstRun", False) = False Then ' if the FirstRun Key returns false
                UpdateForm.Show() 'show the update form
                ' UpdateForm is shown modelessly, so this loop waits for it to hide itself before
                ' startup goes on.
                Do While UpdateForm.Visible = True 'loop until update check is complete
                    Application.DoEvents()
                Loop
                mainkey.SetValue("FirstRun", "True", Microsoft.Win32.RegistryValueKind.String) ' write first run to registry
            End If
            mainkey.Close()

            WebBrowser1.ScriptErrorsSuppressed = True ' fix the script errors
            WebBrowser1.IsWebBrowserContextMenuEnabled = False ' fix the right click menu
            WebBrowser3.ScriptErrorsSuppressed = True ' fix the script errors
            WebBrowser3.IsWebBrowserContextMenuEnabled = False ' fix the right click menu

            WebBrowser1.Navigate(rebrandsite & "/tvpc_url.php")
            WebBrowser3.Navigate(rebrandsite & "/banners.php") ' for the banners


            Dim serialentered As String = ""
            Dim serialin As String = ""


            Dim Regkey As Microsoft.Win32.RegistryKey ' declare a new reg key that well need to store our stuff
            Regkey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\" & appname & "\Settings", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree) ' next line (below) we put down what the default value will be
            ' GetValue returns "Trial" when no Serial value exists. Any other stored value skips
            ' both the prompt and the timer.
            If Regkey.GetValue("Serial", "Trial") = "Trial" Then ' if registry value = trial
                If serialentered = sn Then ' and serial is good, then set trial to false
                    trial = False
                End If
                If trial = True Then ' if trial is still true
                    serialin = InputBox("This is a trial version of " & appname & vbCrLf & _
                                        "It will work for 15 mins" & vbCrLf & vbCrLf & _
                                        "You can activate the full version by entering a valid serial number in the box below.", _
                                        appname, "") ' give the option to enter a serial
                    If serialin = sn Then ' if entered = serial
                        ' Stored so later runs skip the prompt through the check above.
                        Regkey.SetValue("Serial", sn, Microsoft.Win32.RegistryValueKind.String) ' save the registration info in the program reg folder
                        trial = False ' switch off the trial
                    Else ' if serial is not correct
                        MsgBox("Sorry you have entered an invalid serial number." & vbCrLf & vbCrLf & _
                               "It is possible however that when you copied the serial" & vbCrLf & _
                               "number you copied a space or something before or after the" & vbCrLf & _
                               "password this would definatley make it fail to register.", MsgBoxStyle.OkOnly, appname) ' show info msg if they dont
                        ' 15 min x 60 s x 1000 ms = 900000, which replaces the designer's 60000.
                        Timer2.Interval = 900000 ' set tmer for 15 mins
                        Timer2.Enabled = True ' turn trial timer on
                        Timer2.Start() ' start trial timer
                        ' While the trial runs, Videos/Trailers, Live Sports and Extras stay
                        ' disabled.
                        ToolStripButton3.Enabled = False ' disable buttons
                        ToolStripButton6.Enabled = False ' disable buttons
                        ToolStripButton7.Enabled = False ' disable buttons

                    End If
                End If
            End If
            DisplayChannels("country", "tv") ' shows the countries list on program start

        Catch ex As Exception
            MsgBox("Form1Load-Error: " & ex.Message & vbCr)
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        YT_Video.Show()
        ' The main form is hidden while the video form is open, and the channel list is rebuilt
        ' for when it returns.
        Me.Hide()
        DisplayChannels("country", "tv") 'show the channels list again
    End Sub
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        UpdateForm.Show()
    End Sub
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        Process.Start(rebrandsite & "/live_sports.php")
    End Sub
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop() 'stop the timer
        Me.Enabled = False ' Disable the program interface
        ' An empty URL stops playback before the message box blocks.
        AxWindowsMediaPlayer1.URL = "" ' Stops the channel from playing
        MsgBox("Your 15 mins trial has ended, You can re-run the program for another 15 mins or" & vbCrLf & _
               "Activate the program by re-running the program and entering a validserial number when prompted.", MsgBoxStyle.OkOnly)
        Me.Enabled = True ' Mono's WinForms ignores Close() on a disabled form, which Windows closes
        ' Closing raises FormClosed, and End there exits the program.
        Me.Close() ' Close the program
    End Sub
    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing first means Show opens a fresh default instance instead of just reactivating the
        ' old one.
        If ExtrasForm.Visible = True Then
            ExtrasForm.Close()
        End If
        ExtrasForm.Text = "Extras"
        ExtrasForm.Show()
    End Sub
    Private Sub TreeView1_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim curchannel As String = TreeView1.SelectedNode.Tag ' set a variable with the selected treeview item's tag
        ' The selected URL is kept on the form's Tag so other forms can read it.
        Me.Tag = curchannel ' puts the selected url in the tag for the main form -- needed for the popup player
        ' Nodes whose tag is Nothing or empty are skipped, so header nodes do nothing when
        ' clicked.
        If curchannel <> "" Then ' if the node tag has a url in it
            ti = False ' reset the timer
            Timer1.Start() ' start the timer
            AxWindowsMediaPlayer1.Visible = True ' show the player
            AxWindowsMediaPlayer1.URL = rebrandsite & "/online/connect.gif" ' show the buffer gif
            ' Busy-wait until Timer1 sets ti. With the designer interval of 6000 ms the buffer gif
            ' shows for about 6 seconds before the channel loads. DoEvents keeps messages pumping
            ' so the Tick can fire and the form stays responsive.
            While (ti = False) ' while the timer dosent equal completed
                Application.DoEvents() ' do nothing
            End While
            ' A channel selected during the wait has replaced the buffer gif with its own URL.
            If AxWindowsMediaPlayer1.URL = rebrandsite & "/online/connect.gif" Then AxWindowsMediaPlayer1.URL = curchannel ' we load the url
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked_1(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub AddSelectedTrackToFavesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddSelectedTrackToFavesToolStripMenuItem.Click
        Try
            ' With no node selected this throws, and the Catch below shows the "select a channel"
            ' message.
            If TreeView1.SelectedNode.Text.Length > 1 Then
                Dim fav As Microsoft.Win32.RegistryKey
                fav = My.Computer.Registry.CurrentUser.CreateSubKey("Software\" & appname & "\Faves\", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
                ' Channels are keyed by node text. The write is skipped when the same name already
                ' holds the same URL, and a same name with a new URL overwrites it.
                If fav.GetValue(TreeView1.SelectedNode.Text, "") <> TreeView1.SelectedNode.Tag.ToString() Then
                    fav.SetValue(TreeView1.SelectedNode.Text, TreeView1.SelectedNode.Tag.ToString())
                    ' After a save the tree shows the faves list instead of the list being
                    ' browsed.
                    TreeView1.Nodes.Clear()
                    TreeView1.Refresh()
                    showfaves()
                End If
                fav.Close()
            End If
        Catch ex As Exception
            MsgBox("You must select a channel before you can" & vbCrLf & "add it to faves")
        End Try
    End Sub
    Private Sub RemoveSelectedFromFavesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveSelectedFromFavesToolStripMenuItem.Click
        Try
            If TreeView1.SelectedNode.Text.Length > 1 Then
                Dim key As Microsoft.Win32.RegistryKey
                ' OpenSubKey returns Nothing when no faves exist, and DeleteValue throws for a
                ' missing name. Both end in the Catch message.
                key = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & appname & "\Faves\", True)
                key.DeleteValue(TreeView1.SelectedNode.Text)
                key.Close()
                TreeView1.Nodes.Clear()
                TreeView1.Refresh()
                showfaves()
            End If
        Catch ex As Exception
            MsgBox("You must select a faves channel before you can" & vbCrLf & "delete it from faves")
        End Try
    End Sub
    Private Sub ViewTheFavesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewTheFavesToolStripMenuItem.Click
        showfaves()
    End Sub
    Public Sub showfaves()
        Try 'list the faves subkey
            Dim fav As Microsoft.Win32.RegistryKey 'declare the faves key
            ' If the Faves key has never been created this is Nothing. GetValueNames then throws
            ' and the Catch shows the "add some channels" message. An existing but empty key just
            ' leaves the tree cleared.
            fav = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & appname & "\Faves\") 'set the faves key top the faves sub key in the programs registry folder
            Dim values() As String = fav.GetValueNames 'set the string value() to the subkeys values
            TreeView1.Nodes.Clear() 'clear the treeview
            TreeView1.Refresh() 'refresh the treeview
            For i As Integer = 0 To values.Length - 1 'loop for every item in the string value()
                ' The stored URL becomes the node tag, so selecting a fave plays it through
                ' TreeView1_AfterSelect.
                TreeView1.Nodes.Add(values(i)).Tag = fav.GetValue(values(i)) 'add the value (or item name to the treeview with the appropriate tag
                Application.DoEvents() 'do nothing ie: pause the loop while other events take place
            Next
            fav.Close()
        Catch ex As Exception 'show a message if the key wont open
            MsgBox("You must add some channels to the faves" & vbCrLf & "before you can view them") 'if we got a 'value does not exist' type error then show this error
        End Try
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel4_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel6_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub LinkLabel7_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Process.Start(rebrandsite)
    End Sub
    Private Sub ByCountryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ByCountryToolStripMenuItem.Click
        DisplayChannels("country", "tv")
    End Sub
    Private Sub ByCategoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ByCategoryToolStripMenuItem.Click
        DisplayChannels("category", "tv")
    End Sub
    Private Sub ByCountryToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ByCountryToolStripMenuItem1.Click
        DisplayChannels("country", "radio") 'shows the radio countries list
    End Sub
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ' Releases the wait loop in TreeView1_AfterSelect. Stopping first makes each selection
        ' wait one interval only.
        ti = True
    End Sub
    Private Sub WebBrowser3_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
    End Sub
End Class
