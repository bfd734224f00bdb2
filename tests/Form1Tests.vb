<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of Form1, each in a temporary working directory holding the Resources.resx that
''' the test writes. No test closes Form1 in-process: closing ends the process through KillApp.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own random temporary folder.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' This fixed path is shared by every test and by started processes, so tests that rely on its
    ''' contents delete it first.
    ''' </summary>
    Private ReadOnly strSettingsFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Simple Budget", "Settings.txt")

    ''' <summary>
    ''' Setting the current directory affects the whole process, which together with the shared
    ''' settings file is why parallel test runs are turned off.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(strFolder)
        Environment.CurrentDirectory = strFolder
        WriteResx(True, True, True)
    End Sub

    ' Branding, ad flags, links to scripts in the folder, and blank banners
    Private Sub WriteResx(blnBottom As Boolean, blnLeft As Boolean, blnRight As Boolean)
        ' The file name is relative, so the file lands in the current directory, which is also the
        ' started program's working directory.
        Using w As New Resources.ResXResourceWriter("Resources.resx")
            w.AddResource("txtName", "Test Budget")
            w.AddResource("txtCompanyName", "Test Company")
            w.AddResource("chkInsertBottomAd", blnBottom)
            w.AddResource("chkInsertLeftAd", blnLeft)
            w.AddResource("chkInsertRightAd", blnRight)
            ' These are script paths in the test folder; AdClicksStartTheirLinks writes those
            ' scripts.
            w.AddResource("txtAdLink728x90", Path.Combine(strFolder, "Bottom.sh"))
            w.AddResource("txtAdLink160x600_LEFT", Path.Combine(strFolder, "Left.sh"))
            w.AddResource("txtAdLink160x600_RIGHT", Path.Combine(strFolder, "Right.sh"))
            ' Blank bitmaps give each visible banner an image, which the layout test checks.
            w.AddResource("bottom_png", New Bitmap(728, 90))
            w.AddResource("left_png", New Bitmap(160, 600))
            w.AddResource("right_png", New Bitmap(160, 600))
        End Using
    End Sub

    Private Shared Function ShowForm1() As Form1
        Dim f As New Form1
        f.Show()
        ' Handles pending messages so that showing and layout have finished before controls are
        ' read.
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Find(f As Form, strName As String) As Control
        ' Searches nested containers too and takes the first match; a name that matches nothing
        ' throws on the index.
        Return f.Controls.Find(strName, True)(0)
    End Function

    ' The six result labels: 50/30/20, then 60/20/20
    Private Shared Function Results(f As Form1) As String()
        Return {"lblLivingExpenses1", "lblDiscretionarySpending1", "lblSavingsDebtReduction1",
                "lblLivingExpenses2", "lblDiscretionarySpending2", "lblSavingsDebtReduction2"}.Select(Function(s) Find(f, s).Text).ToArray()
    End Function

    Private Shared Sub Calculate(f As Form1, strIncome As String)
        Find(f, "txtMonthlyIncome").Text = strIncome
        ' PerformClick runs the handler synchronously, so a message box it shows blocks here until
        ' it is closed, which is why DialogDuring exists.
        DirectCast(Find(f, "btnCalculate"), Button).PerformClick()
    End Sub

    ' Runs an action that opens a modal dialog; a timer closes the dialog, which is returned
    Private Shared Function DialogDuring(action As Action) As Form
        Dim dlg As Form = Nothing
        Dim tmr As New Timer With {.Interval = 200}
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the dialog's
        ' modal loop; the first open form that is not a Form1 counts as the dialog, and closing it
        ' lets the action return. If no dialog appears, Nothing is returned.
        AddHandler tmr.Tick, Sub()
                                 dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) Not TypeOf x Is Form1)
                                 If dlg IsNot Nothing Then tmr.Stop() : dlg.Close()
                             End Sub
        tmr.Start()
        action()
        tmr.Stop()
        Return dlg
    End Function

    ' The text of a message box, as Mono's message box form keeps it
    Private Shared Function MessageText(dlg As Form) As String
        ' If the field is missing, GetField returns Nothing and this call fails.
        Return CStr(dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg))
    End Function

    ' The built program, started in the folder as a user starts it
    Private Function StartProgram() As Process
        ' Quoting keeps a path with spaces as one argument; the working directory supplies the
        ' Resources.resx this test wrote.
        Return Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SimpleBudget.exe") & """") With {.WorkingDirectory = strFolder, .UseShellExecute = False})
    End Function

    Private Shared Function Run(strFile As String, strArgs As String) As String
        Using p = Process.Start(New ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading all output before waiting avoids a deadlock when the pipe buffer fills.
            Dim strOut = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return strOut.Trim()
        End Using
    End Function

    ' The X window with this title, waiting up to 30 seconds for it
    Private Shared Function WaitForWindow(strTitle As String) As String
        ' timeout caps the wait at 30 seconds, --sync waits for a match, and the anchored pattern
        ' matches the whole title; of several IDs the first is kept, and a timeout yields an empty
        ' string that fails the assert.
        Dim strWindow = Run("timeout", "30 xdotool search --sync --onlyvisible --name ""^" & strTitle & "$""").Split(ChrW(10))(0)
        Assert.NotEqual("", strWindow)
        Return strWindow
    End Function

    <Fact>
    Public Sub StartShowsTitleAndDashes()
        Dim f = ShowForm1()
        Assert.Equal("Test Budget", f.Text)
        Assert.All(Results(f), Sub(s) Assert.Equal("-", s))
    End Sub

    <Fact>
    Public Sub StartWithoutResxShowsErrorAndEnds()
        File.Delete("Resources.resx")
        ' This runs as a separate process because this path should end the program, and ending it
        ' in-process would also end the test host.
        Using p = StartProgram()
            Dim strWindow = WaitForWindow("Error")
            Run("xdotool", "windowfocus --sync " & strWindow & " key Return")
            Assert.True(p.WaitForExit(30000))
        End Using
    End Sub

    ''' <summary>
    ''' Against no banners (734 by 551, panel at 0,30), the bottom banner adds 29 to the width and
    ''' 76 to the height and moves the panel down 2; the right banner adds 194 and 92.
    ''' </summary>
    <Theory>
    <InlineData(False, False, False, 0, 30, 734, 551)>
    <InlineData(True, False, False, 0, 32, 763, 627)>
    <InlineData(False, False, True, 0, 50, 928, 643)>
    <InlineData(True, True, True, 181, 32, 1095, 627)>
    Public Sub BannersAndLayoutFollowFlags(blnBottom As Boolean, blnLeft As Boolean, blnRight As Boolean, intPanelLeft As Integer, intPanelTop As Integer, intWidth As Integer, intHeight As Integer)
        WriteResx(blnBottom, blnLeft, blnRight)
        Dim f = ShowForm1()
        For Each ad In {("picBottomAd", blnBottom), ("picLeftAd", blnLeft), ("picRightAd", blnRight)}
            Dim pic = DirectCast(Find(f, ad.Item1), PictureBox)
            Assert.Equal(ad.Item2, pic.Visible)
            Assert.Equal(ad.Item2, pic.Image IsNot Nothing)
        Next
        Assert.Equal(New Point(intPanelLeft, intPanelTop), Find(f, "pnlMain").Location)
        Assert.Equal(intWidth, f.Width)
        Assert.Equal(intHeight, f.Height)
    End Sub

    ''' <summary>
    ''' Each expected group sums to the income: 501+300+200 and 601+200+200 give 1001, and
    ''' 501+301+201 gives 1003.
    ''' </summary>
    <Theory>
    <InlineData("1001", "$501", "$300", "$200", "$601", "$200", "$200")>
    <InlineData("1003", "$501", "$301", "$201", "$601", "$201", "$201")>
    Public Sub CalculateSplitsIncome(strIncome As String, ParamArray strExpected As String())
        Dim f = ShowForm1()
        Calculate(f, strIncome)
        Assert.Equal(strExpected, Results(f))
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("abc")>
    Public Sub CalculateRejectsNonNumber(strIncome As String)
        Dim f = ShowForm1()
        ' Focus starts on the button, so the focus check proves the handler moved it to the income
        ' box.
        Find(f, "btnCalculate").Focus()
        Dim dlg = DialogDuring(Sub() Calculate(f, strIncome))
        Assert.Equal("Please enter a valid number for 'Monthly After Tax Income'", MessageText(dlg))
        Assert.Same(Find(f, "txtMonthlyIncome"), f.ActiveControl)
        Assert.All(Results(f), Sub(s) Assert.Equal("-", s))
    End Sub

    <Fact>
    Public Sub CalculateReportsOverflow()
        Dim f = ShowForm1()
        ' 3,000,000,000 is above the 32-bit Integer maximum of 2,147,483,647.
        Dim dlg = DialogDuring(Sub() Calculate(f, "3000000000"))
        Assert.Equal("An error has occured", MessageText(dlg))
    End Sub

    <Fact>
    Public Sub AdClicksStartTheirLinks()
        Dim f = ShowForm1()
        For Each strAd In {"Bottom", "Left", "Right"}
            File.WriteAllText(strAd & ".sh", "#!/bin/sh" & vbLf & "touch ""$0.ran""" & vbLf)
            Run("chmod", "+x " & strAd & ".sh")
            ' PictureBox has no PerformClick, so the protected OnClick is invoked by reflection;
            ' through $0, each script touches its own path plus .ran.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(f, "pic" & strAd & "Ad"), {EventArgs.Empty})
        Next
        For Each strAd In {"Bottom", "Left", "Right"}
            Dim sw = Stopwatch.StartNew()
            ' Started scripts run asynchronously, so each marker file gets up to 10 seconds to
            ' appear.
            Do Until File.Exists(strAd & ".sh.ran") OrElse sw.ElapsedMilliseconds > 10000
                Threading.Thread.Sleep(100)
            Loop
            Assert.True(File.Exists(strAd & ".sh.ran"), strAd)
        Next
    End Sub

    <Fact>
    Public Sub AboutShowsSoftwareAndCompany()
        Dim f = ShowForm1()
        Dim mnuHelp = DirectCast(DirectCast(Find(f, "MenuStrip1"), MenuStrip).Items("HelpToolStripMenuItem"), ToolStripMenuItem)
        Dim dlg = DialogDuring(Sub() mnuHelp.DropDownItems("AboutToolStripMenuItem").PerformClick())
        Assert.IsType(Of frmAbout)(dlg)
        Assert.Equal("Test Budget", dlg.Text)
        Assert.Contains(dlg.Controls.Cast(Of Control), Function(c) c.Text = "Test Company")
    End Sub

    <Fact>
    Public Sub FileExitSavesSettingsAndEnds()
        File.Delete(strSettingsFile)
        Using p = StartProgram()
            Dim strWindow = WaitForWindow("Test Budget")
            ' The window-relative coordinates assume the constructor's layout with all three
            ' banners; this click lands in the income box.
            Run("xdotool", $"mousemove --window {strWindow} 634 71 click 1 type 777")
            ' Opens File, pauses a second for the drop-down to show, then clicks Exit.
            Run("xdotool", $"mousemove --window {strWindow} 30 13 click 1 sleep 1 mousemove --window {strWindow} 42 35 click 1")
            Assert.True(p.WaitForExit(30000))
        End Using
        Assert.Equal("777", File.ReadAllText(strSettingsFile))
    End Sub

    <Fact>
    Public Sub IncomeIsRestoredAtNextStart()
        File.Delete(strSettingsFile)
        Assert.Equal("", Find(ShowForm1(), "txtMonthlyIncome").Text)
        ' None of these forms is closed, so calculating on this second instance is what must store
        ' the income for the third.
        Calculate(ShowForm1(), "2500")
        Dim f = ShowForm1()
        ' The income comes back but the results do not, so restoring does not recalculate.
        Assert.Equal("2500", Find(f, "txtMonthlyIncome").Text)
        Assert.All(Results(f), Sub(s) Assert.Equal("-", s))
    End Sub

    <Fact>
    Public Sub ExtractWritesEmbeddedResource()
        Call New Form1().ExtractFileFromResource("Simple_Budget.Form1.resources", "Form1.resources")
        ' Only the first four bytes of the extracted file are compared with the expected header
        ' bytes.
        Assert.Equal(New Byte() {&HCE, &HCA, &HEF, &HBE}, File.ReadAllBytes("Form1.resources").Take(4).ToArray())
    End Sub

End Class
