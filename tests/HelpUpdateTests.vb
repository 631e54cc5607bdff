Option Strict Off
Imports System.IO
Imports System.Linq

''' <summary>
''' The Help menu: program updates (at start too), purchase, transfer licence, contact, about.
''' Nothing can open an address here, so ShellEx logs each address it was given.
''' </summary>
Public Class HelpUpdateTests

    Private Shared Function Opened(ByVal sAddress As String) As Boolean
        ' ShellEx logs one line per address, so this looks for "ShellEx <address> - " in the log.
        ' The trailing " - " keeps an address from matching a longer one that starts with it.
        Return File.ReadAllText(CSC_Utilities.LogFileName()).Contains("ShellEx " & sAddress & " - ")
    End Function

    Private Shared Sub CheckForUpdates()
        Ui(Sub() Form.mnuCheckInternet.PerformClick())
    End Sub

    <Fact>
    Public Sub CheckForProgramUpdatesOffersANewerVersionSaysUpToDateOrThatItCannotConnect()
        Using svcNewer As New ServicesStandIn("--version 9.9.9 --url http://127.0.0.1/download")
            ResetSettings()
            svcNewer.StartProgram(bLicensed:=True)
            Try
                ' Yes on the update offer passes the download address to ShellEx. Nothing can open
                ' it here, so a message says so.
                Answer("An update to your software is available", "Yes")
                CheckForUpdates()
                Assert.True(Opened("http://127.0.0.1/download"))
                Assert.Contains(Seen, Function(s) s.Contains("nothing could open its download address"))
                Using svcSame As New ServicesStandIn("--version 1.0.0")
                    SaveSetting(App, "Preferences", "ServiceURL", svcSame.URL)
                    CheckForUpdates()
                    Assert.Contains(Seen, Function(s) s.Contains("Your program is up to date (version 1.0.0)"))
                End Using
                CheckForUpdates()
                Assert.Contains(Seen, Function(s) s.Contains("Unable to connect to the update service"))
            Finally
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnEvaluationCopyCannotCheckForProgramUpdates()
        Prog.Start()
        Try
            CheckForUpdates()
            Assert.Contains(Seen, Function(s) s.StartsWith("Trial Version Limitation: This is a Trial version"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AtStartTheUpdateCheckRunsWhenDueUnlessTheUserSaidNotToRemind()
        Using svc As New ServicesStandIn("--version 9.9.9 --url http://127.0.0.1/download")
            ResetSettings()
            SaveSetting(App, "Preferences", "AskForUpdate", "0")
            ' The answer is queued before the start because the check runs during the start.
            Answer("An update to your software is available", "No")
            svc.StartProgram()
            Prog.Stop()
            Assert.Contains("Alvotra Software Update is Available", Shown)
            ' The check just made is recorded, and the next is not yet due.
            svc.StartProgram()
            Prog.Stop()
            Assert.DoesNotContain("Alvotra Software Update is Available", Shown)
            ' Due again, but "Don't remind me again" was chosen.
            DeleteSetting(App, "Preferences", "LastUpdateCheck")
            SaveSetting(App, "Preferences", "AskForUpdate", "1")
            svc.StartProgram()
            Prog.Stop()
            Assert.DoesNotContain("Alvotra Software Update is Available", Shown)
        End Using
    End Sub

    <Fact>
    Public Sub TransferLicenseReportsTheRefusal()
        Using svc As New ServicesStandIn("")
            ResetSettings()
            SaveSetting(App, "Preferences", "KEYCODE", "K-123")
            SaveSetting(App, "Preferences", "ORDERNUMBER", "O-9")
            svc.StartProgram(bLicensed:=True)
            Try
                Dim sResult As String = Nothing
                ' The handler runs while the Transfer License dialog is open: it presses Transfer
                ' and reads the result before the dialog is closed.
                Answer("Transfer License", "Close", Sub(f)
                                                        DirectCast(f, frmTransfer).cmdTransfer.PerformClick()
                                                        sResult = DirectCast(f, frmTransfer).lblResult.Text
                                                    End Sub)
                Ui(Sub() Form.mnuTransferLicense.PerformClick())
                Assert.Contains("The license was not transferred.", sResult)
                Assert.Contains("refused the transfer: keycode K-123", sResult)
                Assert.Equal("K-123", GetSetting(App, "Preferences", "KEYCODE"))
            Finally
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseViaTheInternetAndCheckWebsiteOpenTheirAddresses()
        Prog.Start()
        Try
            ' OK answers the purchase instructions. Both menu items end in ShellEx, so each
            ' address appears in the log.
            Answer("To purchase", "OK")
            Ui(Sub() Form._mnuPurchaseMethod_2.PerformClick())
            Ui(Sub() Form.mnuWebUpdates.PerformClick())
            Assert.True(Opened("https://alvotrasoftware.com/purchase2025.asp"))
            Assert.True(Opened("https://www.alvotrasoftware.com/software-updates.asp"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ContactShowsTheContactInformation()
        Prog.Start()
        Try
            Answer("Contact information:", "OK")
            Ui(Sub() Form._mnuHelpAbout_0.PerformClick())
            Assert.Contains(Seen, Function(s) s.Contains("Contact information:") AndAlso s.Contains("Technical support:"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Prog.Start()
        Try
            Ui(Sub() Form._mnuHelpAbout_1.PerformClick())
            ' Ui returns while About is still open, so the form is found among the open forms, its
            ' version label is read, and it is closed.
            Dim about As frmAbout = Ui(Function() Application.OpenForms.OfType(Of frmAbout)().First())
            Assert.StartsWith("Version 1.0.0 - MR", Ui(Function() about.lblVersion.Text))
            Ui(Sub() about.Close())
        Finally
            Prog.Stop()
        End Try
    End Sub
End Class
