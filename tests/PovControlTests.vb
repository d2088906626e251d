Option Strict Off
Option Explicit On

Imports PovControl

''' <summary>
''' Runs the PovControl program through its default form instances, which outlive a single test. The
''' constructor and Dispose reset those instances and the DSN output folder, so each test starts
''' from a freshly shown, logged-on window.
''' </summary>
Public Class PovControlTests
    Implements IDisposable

    ''' <summary>
    ''' The FinanceDW DSN's table files land here, beside the test binaries; Comma_FACT is read from
    ''' this folder.
    ''' </summary>
    Private ReadOnly dsnFolder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dsn", "FinanceDW")
    ''' <summary>
    ''' Setting a My.Forms default instance to Nothing disposes it. Dispose does that, so the next
    ''' test's access builds a new window.
    ''' </summary>
    Private ReadOnly main As frmMain = Global.PovControl.My.MyProject.Forms.frmMain

    ''' <summary>Starts the program's main window as the program does, logging on and opening Comma.</summary>
    Public Sub New()
        ' Earlier output is removed so that a refused Go can be shown to create no folder.
        If IO.Directory.Exists(dsnFolder) Then IO.Directory.Delete(dsnFolder, True)
        ' Showing the window itself brings up the logon and then the application picker, so both
        ' replies answer windows that Show opens.
        Run(Sub() main.Show(), Logon("analyst", "analyst"), Pick("Comma"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.PovControl.My.MyProject.Forms.frmMain = Nothing
        Global.PovControl.My.MyProject.Forms.frmProgress = Nothing
    End Sub

    ''' <summary>Checks Actual 2025 Jan and Feb, the Periodic and YTD views, Group.UK, Sales and Retail,
    ''' and the first member of every other dimension.</summary>
    Private Sub CheckSelection()
        ' Check unchecks every label it was not given. Passing all three None labels leaves each
        ' of these tabs with only the one member it holds.
        For Each dimension In {5, 7, 9, 10, 11}
            Check(main.oFormPOV, dimension, "<Entity Currency>", "[ICP None]", "[None]")
        Next
        Check(main.oFormPOV, 0, "Actual")
        Check(main.oFormPOV, 1, "2025")
        Check(main.oFormPOV, 2, "Jan", "Feb")
        Check(main.oFormPOV, 3, "Periodic", "YTD")
        Check(main.oFormPOV, 4, "Group.UK")
        Check(main.oFormPOV, 6, "Sales")
        Check(main.oFormPOV, 8, "Retail")
    End Sub

    <Fact>
    Public Sub StartShowsEveryDimensionTheDsnsAndTheApplicationAsPrefix()
        Dim tabs = main.oFormPOV.Controls.OfType(Of TabControl)().Single()
        ' The tab order gives the dimension numbers used by Check, from 0 for Scenario to 11 for
        ' Custom4.
        Assert.Equal({"Scenario", "Year", "Period", "View", "Entity", "Value", "Account", "ICP", "Custom1", "Custom2", "Custom3", "Custom4"},
                     tabs.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
        ' Both DSNs are listed with the first one chosen, and the application name fills the
        ' prefix.
        Assert.Equal({"FinanceDW", "Staging"}, main.cboDSNs.Items.Cast(Of String)())
        Assert.Equal("FinanceDW", main.cboDSNs.Text)
        Assert.Equal("Comma", main.txtPrefix.Text)
    End Sub

    <Fact>
    Public Sub GoPushesTheSelectionAndTheProgressWindowFollowsItToTheEnd()
        CheckSelection()
        ' Go opens no modal window here, and Run would fail on any that appeared.
        Click(main, "cmdGo_Click")
        Dim progress = Global.PovControl.My.MyProject.Forms.frmProgress
        ' WaitFor pumps messages so the progress window can advance the push in the background,
        ' and it fails after ten seconds.
        Run(Sub() WaitFor(Function() progress.lblTask.Text = "Export Complete."))
        ' The counts carry a leading space. Four records come from 2 periods × 2 views of the one
        ' Sales and Retail cell, and the button then reads Close.
        Assert.Equal({" 4", " 4", "Close"}, {progress.lblTotalRecords.Text, progress.lblCurRecord.Text, progress.cmdClose.Text})
        ' The table starts with a header line, and Entity's parent Group is written into a Parent
        ' column of its own.
        Assert.Equal({"Scenario;Year;Period;View;Entity;Value;Account;ICP;Custom1;Custom2;Custom3;Custom4;Parent;Amount",
                      "Actual;2025;Jan;Periodic;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];Group;100",
                      "Actual;2025;Jan;YTD;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];Group;100",
                      "Actual;2025;Feb;Periodic;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];Group;120",
                      "Actual;2025;Feb;YTD;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];Group;220"},
                     IO.File.ReadAllLines(IO.Path.Combine(dsnFolder, "Comma_FACT")))
        Click(progress, "cmdClose_Click")
        ' Once the push is complete, Close asks nothing and just hides the window.
        Assert.False(progress.Visible)
    End Sub

    <Fact>
    Public Sub GoWithNoStoredCellsCompletesWithNoRecordsAndNoError()
        CheckSelection()
        ' 2026 with Feb alone selects no stored cells. The push still completes, with zero records
        ' and a table holding only its header.
        Check(main.oFormPOV, 1, "2026")
        Check(main.oFormPOV, 2, "Feb")
        Click(main, "cmdGo_Click")
        Dim progress = Global.PovControl.My.MyProject.Forms.frmProgress
        Run(Sub() WaitFor(Function() progress.lblTask.Text = "Export Complete."))
        Assert.Equal({" 0", " 0", "Close"}, {progress.lblTotalRecords.Text, progress.lblCurRecord.Text, progress.cmdClose.Text})
        Assert.Single(IO.File.ReadAllLines(IO.Path.Combine(dsnFolder, "Comma_FACT")))
    End Sub

    <Fact>
    Public Sub GoRefusesAnUncheckedDimensionAnEmptyDsnAndAnEmptyPrefix()
        CheckSelection()
        ' Giving Check no labels unchecks the whole ICP tab.
        Check(main.oFormPOV, 7)
        Click(main, "cmdGo_Click", OK)
        Assert.Equal("You must select at least one member from each dimension!", Seen.Single())
        Check(main.oFormPOV, 7, "[ICP None]")
        ' Each field is restored before the next is broken, so every refusal is met on its own.
        main.cboDSNs.Text = ""
        Click(main, "cmdGo_Click", OK)
        Assert.Equal("You must select a valid DSN to store the extract in!", Seen.Single())
        main.cboDSNs.Text = "FinanceDW"
        main.txtPrefix.Text = ""
        Click(main, "cmdGo_Click", OK)
        Assert.Equal("You must enter a valid Data Table Prefix that cannot be longer than 10 characters and must start with an ASCII character!", Seen.Single())
        main.txtPrefix.Text = "Comma"
        ' An unlisted DSN passes the empty check but fails when the extract starts, and no output
        ' folder is made.
        main.cboDSNs.Text = "Nowhere"
        Click(main, "cmdGo_Click", OK)
        Assert.StartsWith("An error occurred while trying to start the HFM Extended Analytics Extract!", Seen.Single())
        Assert.False(IO.Directory.Exists(dsnFolder))
    End Sub

    <Fact>
    Public Sub CancelStopsTheRunningPush()
        CheckSelection()
        Click(main, "cmdGo_Click")
        Dim progress = Global.PovControl.My.MyProject.Forms.frmProgress
        ' While the push runs, Close asks for confirmation, and the reply answers Yes.
        Click(progress, "cmdClose_Click", Answer(DialogResult.Yes))
        Assert.Equal("Are you sure that you want to cancel the processing?", Seen.Single())
        ' The tick handler is called directly, and after it the window shows the cancelled text
        ' and is hidden.
        Click(progress, "Timer1_Tick")
        Assert.Equal("Export cancelled.", progress.lblTask.Text)
        Assert.False(progress.Visible)
    End Sub
End Class
