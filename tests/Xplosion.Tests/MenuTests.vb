''' <summary>Help > View Help, Ctrl+F1 and Help > About.</summary>
Public Class MenuTests

    <Fact>
    Public Sub TheHelpFileLiesBesideTheProgramAndOpensFromTheMenuAndCtrlF1()
        ' CodeBase is a URI, so LocalPath turns it into a file path; the help file is expected
        ' beside the built program.
        Dim HelpFile = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Global.Xplosion.Xplosion).Assembly.CodeBase).LocalPath), "Xplosion.chm")
        ' ITSF is the signature at the start of a compiled HTML Help file, so a wrong or empty
        ' file fails here.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(HelpFile), 0, 4))
        ' Mono hands the help file to the viewer that MONO_HELP_VIEWER names; one that is not
        ' there makes Mono say so, naming the file it was given.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "no-such-help-viewer")
        Dim Shown = UI.Answering(Sub()
                                     UI.Main.ViewHelpToolStripMenuItem.PerformClick()
                                     ' OnKeyDown raises KeyDown on the form with Control and F1
                                     ' both set, the only combination that opens the help.
                                     UI.Send(UI.Main, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F1))
                                 End Sub, UI.Click("OK"), UI.Click("OK"))
        Assert.Equal(2, Shown.Count)
        ' Both routes must reach the viewer with the same help file name.
        Assert.All(Shown, Sub(Message) Assert.Contains("Xplosion.chm", Message))
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionAndCopyrightAndOKClosesIt()
        Dim Labels As New List(Of String)
        Dim Shown = UI.Answering(Sub() UI.Main.AboutExplosionToolStripMenuItem.PerformClick(),
                                 Sub(Box)
                                     Dim About = CType(Box, Global.Xplosion.frmAbout)
                                     Labels.AddRange({About.lbl_title.Text, About.lbl_version.Text, About.lbl_copyright.Text})
                                     About.btn_ok.PerformClick()
                                 End Sub)
        ' The About form carries no message text, so only its title and the colon come back.
        Assert.Equal({"About Xplosion: "}, Shown)
        Assert.Equal({"Xplosion", "Version 1.0.0.0", "Copyright © Xplosion"}, Labels)
        ' After OK, no About form may remain open.
        UI.Run(Sub() Assert.False(Application.OpenForms.OfType(Of Global.Xplosion.frmAbout)().Any()))
    End Sub
End Class
