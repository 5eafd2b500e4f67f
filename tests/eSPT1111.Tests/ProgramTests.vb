Imports System.Globalization
Imports System.Threading

<Collection("database")>
Public Class ProgramTests

    ''' <summary>frmMain as the program starts it: shown, then its timer's first tick checks the date format.</summary>
    Private Function StartMain(ByVal f As frmMain) As List(Of String)
        ' Show is followed by pumping messages until Timer1 is disabled, so the first tick's date
        ' check and any box it raises happen inside Answer.
        Return Dialogs.Answer(Sub()
                                  f.Show()
                                  While f.Timer1.Enabled
                                      Application.DoEvents()
                                  End While
                              End Sub)
    End Function

    <Fact>
    Public Sub StartWarnsAndClosesWhenTheShortDateIsNotDayMonthYear()
        Dim f As New frmMain
        Assert.Empty(StartMain(f))
        Assert.True(f.Visible)
        f.Close()

        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' en-US gives a month-first short date, which the check refuses; the culture is restored
        ' in Finally so later tests keep their own.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Try
            f = New frmMain
            Assert.StartsWith("Perhatian: Format tanggal pada sistem tidak sesuai.", StartMain(f).Single())
            ' After the warning, frmMain must be disposed.
            Assert.True(f.IsDisposed)
            ' Closing frmMain ends the program (Application.Exit); its quit message is taken here.
            Application.DoEvents()
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub KoneksiDatabaseListsTheDatabasesBesideTheProgramAndConnectsTheChosenOne()
        Dim errMsg As String = ""
        ' With the database closed first, choosing the first listed file must reconnect and point
        ' V_DB_FILE at the file in the db folder.
        F_CLOSE_DB(errMsg)
        Dim f As New frmDbChoose
        f.Show()
        Assert.Equal("espt1111.mdb", f.dg.Rows(0).Cells(0).Value)
        f.btnChoose.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.EndsWith("db\espt1111.mdb", V_DB_FILE)
        ' The connection is live again, so the stored user can be read.
        Assert.Equal("admin", TestDb.Scalar("SELECT uname FROM ref_user"))
        f.Close()
    End Sub

    <Fact>
    Public Sub InformasiAplikasiShowsVersionAndCopyright()
        Dim f As New frmInfo
        f.Show()
        Assert.Equal("Version 1.0.0.0", f.lblVersion.Text)
        Assert.Equal("Copyright © 2013", f.lblCopyright.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HelpHandsTheHelpPageBesideTheProgramToTheViewer()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim viewer As String = IO.Path.Combine(folder, "viewer")
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & folder & "/args""" & vbLf)
        ' The script must be executable before MONO_HELP_VIEWER names it as the viewer.
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Call New common().openHelp("")
        Dim args As String = IO.Path.Combine(folder, "args")
        ' The viewer runs as a separate process, so its args file is polled up to 50 times at 100
        ' ms, five seconds in all.
        For i As Integer = 1 To 50
            If IO.File.Exists(args) AndAlso IO.File.ReadAllText(args) <> "" Then Exit For
            Thread.Sleep(100)
        Next
        Dim page As String = IO.File.ReadAllText(args).Trim()
        Assert.EndsWith("help/bantuan.html", page)
        ' The path handed to the viewer must point at a file that exists.
        Assert.True(IO.File.Exists(page))
    End Sub
End Class
