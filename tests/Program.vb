' How the tests join the program: its own forms (My.Forms default instances), the server
' stand-in serving a copy of its site, and an answerer for the program's message boxes and
' trial prompt. All tests run on one STA thread, as the forms' default instances belong to it.
Imports System.Reflection

<Assembly: Apartment(Threading.ApartmentState.STA)>

<SetUpFixture>
Public Class Program
    Friend Shared ReadOnly Property Forms As Global.belratec.My.MyProject.MyForms
        Get
            Return Global.belratec.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The server's site folder, a copy the tests may change.</summary>
    Public Shared Site As String
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public Shared Messages As New List(Of String)
    ''' <summary>The trial prompts answered so far.</summary>
    Public Shared Prompts As New List(Of String)
    ' What the start saw: its message boxes, what UpdateForm said when it was closed, and the
    ' channels Form1 listed then, while Form1_Load waited for it.
    Public Shared StartMessages As String()
    Public Shared UpdateLabel As String
    Public Shared ChannelsWhileUpdating As Integer = -1

    Private Shared server As Diagnostics.Process
    Private Shared WithEvents answerer As Timer
    Private Shared saved As String

    <OneTimeSetUp>
    Public Sub StartServer()
        Site = Path.Combine(Path.GetTempPath(), "belratec-site-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Site)
        For Each file In Directory.GetFiles(Path.Combine(TestContext.CurrentContext.TestDirectory, "site"))
            IO.File.Copy(file, Path.Combine(Site, Path.GetFileName(file)))
        Next
        ' The site publishes the version the program has, so the start's update changes nothing.
        IO.File.WriteAllText(Path.Combine(Site, "v.txt"), IO.File.ReadAllText(Beside("ver.txt")))
        saved = Path.Combine(Site, "saved")
        Directory.CreateDirectory(saved)
        For Each name In {"tvchannels.xml", "radiochannels.xml", "ver.txt"}
            IO.File.Copy(Beside(name), Path.Combine(saved, name))
        Next

        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        server = Diagnostics.Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(TestContext.CurrentContext.TestDirectory, "server.exe") & """ " & port & " """ & Site & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        answerer = New Timer With {.Interval = 50, .Enabled = True}
    End Sub

    <OneTimeTearDown>
    Public Sub StopServer()
        server.Kill()
        RestoreData()
        Directory.Delete(Site, True)
    End Sub

    ''' <summary>Puts back the channel lists and ver.txt that the program was built with.</summary>
    Public Shared Sub RestoreData()
        For Each name In {"tvchannels.xml", "radiochannels.xml", "ver.txt"}
            IO.File.Copy(Path.Combine(saved, name), Beside(name), True)
        Next
    End Sub

    Public Shared Function Beside(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>Starts the program once, as My.Application does: Form1 is shown, with a fresh registry.</summary>
    Public Shared Sub Start()
        If StartMessages IsNot Nothing Then Return
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Dont Pay TV", False)
        Forms.Form1.Show()
        StartMessages = Messages.ToArray()
    End Sub

    ''' <summary>Lets the program run until the condition holds, 20 seconds at most.</summary>
    Public Shared Function Pump(condition As Func(Of Boolean)) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.Elapsed.TotalSeconds > 20 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Private Shared Sub Answer() Handles answerer.Tick
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
                form.Close()
            ElseIf form.Modal AndAlso form.Controls.OfType(Of TextBox)().Any() Then
                ' The trial prompt gets a wrong serial.
                Prompts.Add(form.Controls.OfType(Of Label)().First().Text)
                form.Controls.OfType(Of TextBox)().First().Text = "WRONG-SERIAL"
                form.AcceptButton.PerformClick()
            ElseIf TypeOf form Is Global.belratec.UpdateForm AndAlso ChannelsWhileUpdating < 0 AndAlso form.Visible AndAlso (CType(form, Global.belratec.UpdateForm).Label4.Visible Or form.Text <> "Update") Then
                ' The first run's update is done (or has failed, and says so in the title): the
                ' user closes it, and Form1_Load goes on.
                UpdateLabel = If(form.Text <> "Update", form.Text, CType(form, Global.belratec.UpdateForm).Label4.Text)
                ChannelsWhileUpdating = Forms.Form1.TreeView1.Nodes.Count
                form.Close()
            End If
        Next
    End Sub
End Class
