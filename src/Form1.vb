Option Explicit On
Option Strict On

Imports System.Environment
Imports System.IO

''' <summary>
''' Main window: reads branding and ad settings from Resources.resx, lays out the ad banners, and
''' splits an income under the 50/30/20 and 60/20/20 rules.
''' </summary>
Public Class Form1

    Private blnZalnezoMachine As Boolean
    ''' <summary>
    ''' Ad links are filled only when the RESX file loads; a click hands them to Process.Start,
    ''' which opens a URL in the default browser.
    ''' </summary>
    Private strGLOBAL_BottomAdLink As String
    Private strGLOBAL_LeftAdLink As String
    Private strGLOBAL_RightAdLink As String
    Private strCompanyName As String

    ' Handle Exit button/File Menu Handlers
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        ' Close raises FormClosing, so settings are saved and KillApp runs on this path too.
        Close()

    End Sub

    ' Handle the Form Load event
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Get the ProgramData folder on an Windows OS
        strProgramDataFolder = GetFolderPath(SpecialFolder.CommonApplicationData) & "\Simple Budget"

        ' Check to see if we already have the folder, if so... no need to create it
        If Not Directory.Exists(strProgramDataFolder) Then

            ' Create the ProgramData - YourAppName folder on an Windows OS
            Directory.CreateDirectory(strProgramDataFolder)
        End If

        ' Are we on the dev machine? Don't set directories
        blnZalnezoMachine = Directory.Exists("C:\Users\devuser\Documents\Visual Studio 2017\Projects\SampleProject")

        ' Get the name of the software, put in program title bar
        Dim strName As String

        ' Variables to get the RESX file data
        Dim blnInsertBottomAd As Boolean
        Dim blnInsertLeftAd As Boolean
        Dim blnInsertRightAd As Boolean
        ' Stays Nothing when the file is missing; the ad flags then remain False, so the image
        ' lookups below are never reached. The file path is relative to the working directory, not
        ' the program folder.
        Dim rsResx As Resources.ResXResourceSet

        ' Does the required RESX file exist?
        If File.Exists("Resources.resx") Then

            ' Load the resources into memory
            rsResx = New Resources.ResXResourceSet("Resources.resx")

            ' set the app's title and business name
            strName = rsResx.GetString("txtName")
            strCompanyName = rsResx.GetString("txtCompanyName")

            ' Show ads?
            blnInsertBottomAd = CBool(rsResx.GetObject("chkInsertBottomAd"))
            strGLOBAL_BottomAdLink = rsResx.GetString("txtAdLink728x90")

            ' A missing key gives Nothing, and CBool(Nothing) is False, so that ad stays hidden.
            blnInsertLeftAd = CBool(rsResx.GetObject("chkInsertLeftAd"))
            blnInsertRightAd = CBool(rsResx.GetObject("chkInsertRightAd"))
            strGLOBAL_LeftAdLink = rsResx.GetString("txtAdLink160x600_LEFT")
            strGLOBAL_RightAdLink = rsResx.GetString("txtAdLink160x600_RIGHT")

            ' Set the app's title
            Text = strName

        Else

            ' Files does not exist, show error message and terminate software
            MsgBox("Required RESX file is missing. The software will close.", MsgBoxStyle.OkOnly, "Error")
            KillApp()

        End If

        ' Show ads?
        If blnInsertBottomAd Then

            ' Show bottom ad
            picBottomAd.Visible = True
            ' True makes the key lookup ignore case; DirectCast throws if the resource is not an
            ' Image.
            picBottomAd.Image = DirectCast(rsResx.GetObject("bottom_png", True), Image)

        Else

            ' Hide ad
            picBottomAd.Visible = False

        End If

        If blnInsertLeftAd Then

            ' Show left ad
            picLeftAd.Visible = True
            picLeftAd.Image = DirectCast(rsResx.GetObject("left_png", True), Image)

        Else

            ' Hide ad
            picLeftAd.Visible = False

        End If

        If blnInsertRightAd Then

            ' Show right ad
            picRightAd.Visible = True
            picRightAd.Image = DirectCast(rsResx.GetObject("right_png", True), Image)

        Else

            ' Hide ad
            picRightAd.Visible = False

        End If

        ' Each combination of the three flags gets its own layout. Left plus right, and all three,
        ' keep the designer positions: panel at 181, side ads at 11 and 919. Width and Height are
        ' the outer window size, border included.
        If Not blnInsertLeftAd And Not blnInsertRightAd And Not blnInsertBottomAd Then

            ' No side ads, set size for no ads
            pnlMain.Top = 30
            pnlMain.Left = 0
            ' The panel width plus the border, since the panel now sits at the left edge.
            Width = pnlMain.Width + Width - ClientSize.Width
            ' 510 + 75 = 585.
            Height = pnlMain.Height + 75

        ElseIf Not blnInsertLeftAd And Not blnInsertRightAd And blnInsertBottomAd Then

            ' Bottom ad only
            pnlMain.Left = 0
            picBottomAd.Left = 10
            ' 728 + 35 = 763.
            Width = picBottomAd.Width + 35

        ElseIf blnInsertLeftAd And Not blnInsertRightAd And blnInsertBottomAd Then

            ' Bottom ad and left ad, need right extra 15
            Width = picRightAd.Left + 15

        ElseIf blnInsertLeftAd And Not blnInsertRightAd And Not blnInsertBottomAd Then

            ' Left ad only
            pnlMain.Top = 50
            ' The window ends where the right ad would start: 919.
            Width = picRightAd.Left
            ' 35 + 600 + 50 = 685, tall enough for a 600-high side ad.
            Height = picLeftAd.Top + picLeftAd.Height + 50

        ElseIf Not blnInsertLeftAd And blnInsertRightAd And Not blnInsertBottomAd Then

            ' Right ad only
            pnlMain.Top = 50
            pnlMain.Left = 0
            ' 0 + 728 + 15 = 743.
            picRightAd.Left = pnlMain.Left + pnlMain.Width + 15
            ' 728 + 15 + 160 + 15 + 10 = 928.
            Width = pnlMain.Width + 15 + picRightAd.Width + 15 + 10
            Height = picLeftAd.Top + picLeftAd.Height + 50

        ElseIf Not blnInsertLeftAd And blnInsertRightAd And blnInsertBottomAd Then

            ' Right ad and bottom ad
            pnlMain.Left = 10
            ' 10 + 728 + 10 = 748.
            picRightAd.Left = pnlMain.Left + pnlMain.Width + 10
            picBottomAd.Left = 10

            ' 728 + 15 + 160 + 15 + 15 = 933.
            Width = picBottomAd.Width + 15 + picRightAd.Width + 15 + 15

        ElseIf blnInsertLeftAd And blnInsertRightAd And Not blnInsertBottomAd Then

            ' Left and right ads
            pnlMain.Top = 50

        Else

            ' All ads?

        End If

        ' Clear monthly income and results
        lblDiscretionarySpending1.Text = "-"
        ' Dashes replace the designer's "$0" until the first calculation.
        lblLivingExpenses1.Text = "-"
        lblSavingsDebtReduction1.Text = "-"

        lblDiscretionarySpending2.Text = "-"
        lblLivingExpenses2.Text = "-"
        lblSavingsDebtReduction2.Text = "-"

        ' To restore saved settings... IF we need them
        RestoreSettings()

    End Sub

    ' Save user settings
    Private Sub SaveSettings()

        ' Keep the monthly income in the ProgramData folder
        File.WriteAllText(strProgramDataFolder & "\Settings.txt", txtMonthlyIncome.Text)

    End Sub

    ' To restore saved settings... IF we need them
    Private Sub RestoreSettings()

        ' Nothing saved yet on the first start
        If File.Exists(strProgramDataFolder & "\Settings.txt") Then

            ' Put the saved monthly income back
            txtMonthlyIncome.Text = File.ReadAllText(strProgramDataFolder & "\Settings.txt")

        End If

    End Sub

    ' Calculate the budget suggestions
    Private Sub btnCalculate_Click(sender As Object, e As EventArgs) Handles btnCalculate.Click

        ' No value entered?
        If Not IsNumeric(txtMonthlyIncome.Text) Then

            ' No value entered
            MsgBox("Please enter a valid number for 'Monthly After Tax Income'", MsgBoxStyle.OkOnly, Text)

            ' Draw user focus
            txtMonthlyIncome.Focus()

            ' Kill this method
            Exit Sub

        End If

        ' Save user settings
        SaveSettings()

        ' IsNumeric accepts values CInt cannot hold, such as 3000000000, so the overflow lands in
        ' the Catch. Decimal input is rounded to a whole number, so 1234.56 becomes 1235.
        Try

            ' Variables
            Dim intLivingExpenses As Integer
            Dim intDiscretionarySpending As Integer
            Dim intSavingsDebtReduction As Integer

            ' Number to use
            Dim intNum As Integer

            ' Number to use
            intNum = CInt(txtMonthlyIncome.Text)

            ' First scenario: 50% Living Expenses
            '                 30% Discretionary Spending
            '                 20% Savings or Debt Reduction
            intLivingExpenses = CInt((intNum / 100) * 50)
            ' / is floating-point division and CInt rounds half to even, so each share can be off
            ' by one. The check below makes living expenses take the remainder so the three always
            ' add up to intNum. Example 1001: 500 + 300 + 200 = 1000, so living becomes 501.
            intDiscretionarySpending = CInt((intNum / 100) * 30)
            intSavingsDebtReduction = CInt((intNum / 100) * 20)

            ' Check to make sure we don't have rounding errors
            If intLivingExpenses + intDiscretionarySpending + intSavingsDebtReduction < intNum Then

                ' Determine living expenses amount
                intLivingExpenses = intNum - intDiscretionarySpending - intSavingsDebtReduction

            ElseIf intLivingExpenses + intDiscretionarySpending + intSavingsDebtReduction > intNum Then

                ' Determine living expenses amount
                intLivingExpenses = intNum - intDiscretionarySpending - intSavingsDebtReduction

            End If

            ' Show the first scenario numbers
            lblLivingExpenses1.Text = "$" & intLivingExpenses
            lblDiscretionarySpending1.Text = "$" & intDiscretionarySpending
            lblSavingsDebtReduction1.Text = "$" & intSavingsDebtReduction

            ' Second scenario: 60% Living Expenses
            '                  20% Discretionary Spending
            '                  20% Savings or Debt Reduction
            intLivingExpenses = CInt((intNum / 100) * 60)
            ' Same remainder rule for 60/20/20. Example 1001: 601 + 200 + 200 = 1001, so no
            ' adjustment is needed.
            intDiscretionarySpending = CInt((intNum / 100) * 20)
            intSavingsDebtReduction = CInt((intNum / 100) * 20)

            ' Check to make sure we don't have rounding errors
            If intLivingExpenses + intDiscretionarySpending + intSavingsDebtReduction < intNum Then

                ' Determine living expenses amount
                intLivingExpenses = intNum - intDiscretionarySpending - intSavingsDebtReduction

            ElseIf intLivingExpenses + intDiscretionarySpending + intSavingsDebtReduction > intNum Then

                ' Determine living expenses amount
                intLivingExpenses = intNum - intDiscretionarySpending - intSavingsDebtReduction

            End If

            ' Show the second scenario numbers
            lblLivingExpenses2.Text = "$" & intLivingExpenses
            lblDiscretionarySpending2.Text = "$" & intDiscretionarySpending
            lblSavingsDebtReduction2.Text = "$" & intSavingsDebtReduction

        Catch

            ' Some error occured
            MsgBox("An error has occured", MsgBoxStyle.Critical, Text)

            ' Kill this method!
            Exit Sub

        End Try

    End Sub

    ' Handle User Closing Form/Software
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Save user settings
        SaveSettings()

        ' Exit this software!
        KillApp()

    End Sub

    ' Left ad clicked
    Private Sub PicLeftAd_Click(sender As Object, e As EventArgs) Handles picLeftAd.Click

        ' Go to website
        Process.Start(strGLOBAL_LeftAdLink)

    End Sub

    ' Bottom ad clicked
    Private Sub PicBottomAd_Click(sender As Object, e As EventArgs) Handles picBottomAd.Click

        ' Go to website
        Process.Start(strGLOBAL_BottomAdLink)

    End Sub

    ' Right ad clicked
    Private Sub PicRightAd_Click(sender As Object, e As EventArgs) Handles picRightAd.Click

        ' Go to website
        Process.Start(strGLOBAL_RightAdLink)

    End Sub


    ' Open About frame
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click

        ' Open the frmAbout form
        Dim x As New frmAbout With {
            .strCompanyName = strCompanyName,
            .strSoftwareName = Text
        }
        ' Modal; Form1 waits until About closes.
        x.ShowDialog()

    End Sub

    ' Resource extraction method
    Public Sub ExtractFileFromResource(resourceName As String, strDestinationFilename As String)

        ' Using...
        Using stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)

            ' Create the file
            Using fileStream = New FileStream(strDestinationFilename, FileMode.Create, FileAccess.Write)

                ' Copy to file
                stream.CopyTo(fileStream)

            End Using

        End Using

    End Sub

End Class
