Public Class SiteTests
    <Test>
    Public Sub TheLogoAndLiveSportsOpenTheSitesPagesInTheBrowser()
        Program.Start()
        Dim form1 = Program.Forms.Form1
        ' The browser is lynx, as the README's start command has it, keeping what it printed.
        Dim printed As String = Path.Combine(Program.Site, "printed.txt")
        Dim browser As String = Path.Combine(Program.Site, "browser.sh")
        File.WriteAllText(browser, "lynx -dump ""$1"" >> """ & printed & """" & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & browser)
        Dim text = Function() If(File.Exists(printed), File.ReadAllText(printed), "")

        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form1.PictureBox1, {EventArgs.Empty})
        Assert.That(Program.Pump(Function() text().Contains("TV and radio channels for your PC")), [Is].True, text())

        ' Live Sports is disabled in the trial: its click handler runs as the button would run it.
        GetType(Global.belratec.Form1).GetMethod("ToolStripButton6_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form1, {form1.ToolStripButton6, EventArgs.Empty})
        Assert.That(Program.Pump(Function() text().Contains("Live Sports")), [Is].True, text())
        Assert.That(text(), Does.Contain("No live events right now."))
        Assert.That(form1.IsDisposed Or Not form1.Visible, [Is].False)
    End Sub
End Class
