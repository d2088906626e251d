Option Strict Off
Option Explicit On

Imports HFMClientv2

''' <summary>The metadata extract and the data multi extract, on the Comma application opened by the start menu.</summary>
Public Class ExtractTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact. Each test therefore gets its own
    ''' start menu, logged-on session and temporary folder, and Dispose tears all of them down
    ''' afterwards.
    ''' </summary>
    Private ReadOnly menu As New frmStartMenu
    ''' <summary>
    ''' The folder is created while the field initialises, and a new Guid names it. Output from
    ''' different tests never meets, so Lines can require exactly one match.
    ''' </summary>
    Private ReadOnly folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

    Public Sub New()
        menu.Show()
        ' Logon fills and confirms the logon dialog, and OK answers the message box that follows
        ' it. Run fails if a listed reply is left unused, so both windows must appear.
        Click(menu, "btnLogonV2_Click", Logon("admin", "admin"), OK)
        ' Opening with the V2 button shows only the application picker here, with no closing
        ' message box to answer.
        Click(menu, "btnOpenAppV2_Click", Pick("Comma"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        menu.Close()
        ' The recursive delete removes every extract, log and text file that the test wrote.
        IO.Directory.Delete(folder, True)
    End Sub

    Private Function Path(name As String) As String
        Return IO.Path.Combine(folder, name)
    End Function

    ''' <summary>
    ''' Opens the metadata extract form with the output file, a log inside the temporary folder and
    ''' the delimiter already filled. Each test then chooses sections and clicks Extract.
    ''' </summary>
    Private Function MetadataExtract(metadataFile As String, delimiter As String) As frmExtractMetadata
        Dim form As New frmExtractMetadata
        form.Show()
        form.txtMetadataFileName.Text = metadataFile
        form.txtLogFilename.Text = Path("metadata.log")
        form.txtDelimiterCharacter.Text = delimiter
        Return form
    End Function

    <Fact>
    Public Sub MetadataExtractWritesOnlyTheTickedSectionsAsXmlForAnXmlName()
        Dim form = MetadataExtract(Path("metadata.XML"), ";")
        ' Clears every section first, so that only the two boxes ticked below take part.
        Click(form, "btnDeselectAll_Click")
        form.CheckBox2.Checked = True
        form.CheckBox3.Checked = True
        Click(form, "btnExtract_Click", OK)
        Assert.Equal("Metadata Extract Complete!", Seen.Single())
        ' The name ends in upper-case .XML, and the file is still expected to load as XML, with
        ' one root element per ticked section.
        Dim sections = XDocument.Load(Path("metadata.XML")).Root.Elements()
        Assert.Equal({"Scenarios", "Entities"}, sections.Select(Function(s) s.Name.LocalName))
        Assert.Equal({"Group", "UK", "US"}, sections.Last().Elements().Select(Function(i) i.Value))
        ' The last entity element is US, and it is expected to name Group as its parent.
        Assert.Equal("Group", sections.Last().Elements().Last().@parent)
        Assert.Contains("Extracted Entities: 3 items", IO.File.ReadAllLines(Path("metadata.log")))
    End Sub

    <Fact>
    Public Sub MetadataExtractWritesEverySectionAsTextWithTheTypedDelimiter()
        Dim form = MetadataExtract(Path("metadata.app"), "|")
        Click(form, "btnSelectAll_Click")
        Click(form, "btnExtract_Click", OK)
        Dim lines = IO.File.ReadAllLines(Path("metadata.app"))
        ' Text output starts each section with a line beginning with !. With everything selected,
        ' all thirteen headers are expected, in this order.
        Assert.Equal({"!CURRENCIES", "!SCENARIOS", "!ENTITIES", "!ACCOUNTS", "!CUSTOM1", "!CUSTOM2", "!CUSTOM3", "!CUSTOM4",
                      "!CONSOLIDATIONMETHODS", "!APPSETTINGS", "!SYSTEMACCOUNTS", "!ICPS", "!VALUES"}, lines.Where(Function(l) l.StartsWith("!")))
        ' Member lines separate their fields with the typed | character.
        Assert.Contains("UK|Group", lines)
    End Sub

    <Fact>
    Public Sub MetadataExtractRefusesAnEmptyField()
        ' An empty delimiter counts as a missing field: the form reports cancellation and creates
        ' no file.
        Dim form = MetadataExtract(Path("metadata.xml"), "")
        Click(form, "btnExtract_Click", OK)
        Assert.Equal("Metadata Extract Cancelled, please confirm filename are valid and a delimiter character has been specified!", Seen.Single())
        Assert.False(IO.File.Exists(Path("metadata.xml")))
    End Sub

    ''' <summary>The data multi extract form with Jan and Feb 2025, Group.UK and the accounts given checked.</summary>
    Private Function DataExtract(scenarios As String(), ParamArray accounts() As String) As frmAdvExport
        Dim form As New frmAdvExport
        form.Show()
        ' Check finds a tab by using its number as the control name and unchecks every member it
        ' was not given. Tabs not touched here keep the form's own state.
        Check(form.oFormPOV, 0, scenarios)
        Check(form.oFormPOV, 1, "2025")
        Check(form.oFormPOV, 2, "Jan", "Feb")
        Check(form.oFormPOV, 4, "Group.UK")
        Check(form.oFormPOV, 6, accounts)
        form.txtFileFolder.Text = folder
        Return form
    End Function

    ''' <summary>
    ''' Single throws when a run wrote no matching file or more than one, so each pattern must pick
    ''' out one output.
    ''' </summary>
    Private Function Lines(pattern As String) As String()
        Return IO.File.ReadAllLines(IO.Directory.GetFiles(folder, pattern).Single())
    End Function

    <Fact>
    Public Sub DataExtractWritesOneFilePerScenarioAndYearInEachScenariosDefaultView()
        Dim form = DataExtract({"Actual", "Budget"}, "Sales")
        Click(form, "cmdGo_Click", OK)
        ' Two scenarios over one year give two data files, and each file name carries the
        ' application, scenario and year.
        Assert.Equal("2 data file(s) written to " & folder, Seen.Single())
        ' No view was checked, yet Actual rows come out as YTD and Budget rows as Periodic, each
        ' scenario's default view. Entity Group.UK is written as plain UK.
        Assert.Equal({"Actual;2025;Jan;YTD;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];100",
                      "Actual;2025;Feb;YTD;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];220"},
                     Lines("Comma_Actual_2025_DataExtract_*.dat"))
        Assert.Equal({"Budget;2025;Jan;Periodic;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];110",
                      "Budget;2025;Feb;Periodic;UK;<Entity Currency>;Sales;[ICP None];Retail;[None];[None];[None];115"},
                     Lines("Comma_Budget_2025_DataExtract_*.dat"))
        ' Each data file gets its own log file next to it.
        Assert.Single(IO.Directory.GetFiles(folder, "Comma_Budget_2025_DataExtract_*.log"))
    End Sub

    <Fact>
    Public Sub DataExtractTakesTheChosenViewAndCalculatedCellsOnlyWhenAsked()
        Dim form = DataExtract({"Actual"}, "Sales", "GrossMargin")
        ' The template tokens give the name Actual_2025.txt. The second run below writes the same
        ' name again, and its content replaces the first run's.
        form.txtFileNameTemplate.Text = "#Scenario#_#Year#.txt"
        ' With this view chosen, the Feb Sales value is 120 rather than the 220 of the YTD
        ' default.
        form.RadioButton2.Checked = True
        Click(form, "cmdGo_Click", OK)
        Assert.Equal({"120"}, Lines("Actual_2025.txt").Where(Function(l) l.Contains(";Feb;")).Select(Function(l) l.Split(";"c).Last()))
        form.RadioButton1.Checked = True
        form.TextBox3.Text = ","
        ' Back on the default view with a comma delimiter, CheckBox2 lets the GrossMargin row
        ' appear. Only a Jan row is expected for it.
        form.CheckBox2.Checked = True
        Click(form, "cmdGo_Click", OK)
        Assert.Equal({"Actual,2025,Jan,YTD,UK,<Entity Currency>,Sales,[ICP None],Retail,[None],[None],[None],100",
                      "Actual,2025,Feb,YTD,UK,<Entity Currency>,Sales,[ICP None],Retail,[None],[None],[None],220",
                      "Actual,2025,Jan,YTD,UK,<Entity Currency>,GrossMargin,[ICP None],Retail,[None],[None],[None],40"},
                     Lines("Actual_2025.txt"))
    End Sub

    <Fact>
    Public Sub DataExtractRefusesAMissingFolderAndAnUncheckedDimension()
        ' No account is checked, but the folder is valid, so the member check is what refuses.
        Dim form = DataExtract({"Actual"})
        Click(form, "cmdGo_Click", OK)
        Assert.Equal("You must select at least one member from each dimension!", Seen.Single())
        ' The Account tab is still empty, yet the folder message is the one shown. So the folder
        ' is checked before the members.
        form.txtFileFolder.Text = ""
        Click(form, "cmdGo_Click", OK)
        Assert.Equal("The specified folder does not exist!", Seen.Single())
        ' Neither refused run may leave a file behind.
        Assert.Empty(IO.Directory.GetFiles(folder))
    End Sub
End Class
