Option Strict Off
Option Explicit On

Imports System.Globalization

' Stand-in for the HFM metadata and data extract libraries: each writes, from the session's
' application on the server, the file that its extract options ask for, and a log file.

Namespace HSVMETADATALOADACVLib
    Public Enum HSV_METADATAEXTRACT_OPTION
        HSV_MDEXTRACT_OPT_CURRENCIES = 1
        HSV_MDEXTRACT_OPT_SCENARIOS
        HSV_MDEXTRACT_OPT_ENTITIES
        HSV_MDEXTRACT_OPT_ACCOUNTS
        HSV_MDEXTRACT_OPT_CUSTOM1
        HSV_MDEXTRACT_OPT_CUSTOM2
        HSV_MDEXTRACT_OPT_CUSTOM3
        HSV_MDEXTRACT_OPT_CUSTOM4
        HSV_MDEXTRACT_OPT_CONSOLMETHODS
        HSV_MDEXTRACT_OPT_APPSETTINGS
        HSV_MDEXTRACT_OPT_SYSTEMACCOUNTS
        HSV_MDEXTRACT_OPT_ICPS
        HSV_MDEXTRACT_OPT_VALUES
        HSV_MDEXTRACT_OPT_FILE_FORMAT
        HSV_MDEXTRACT_OPT_DELIMITER_CHAR
    End Enum

    Public Enum HSV_METALOADEX_FILE_FORMAT
        HSV_METALOADEX_ASCII_FILE
        HSV_METALOADEX_XML_FILE
    End Enum

    Public Interface IHsvLoadExtractOption
        Property CurrentValue As Object
    End Interface

    Public Interface IHsvLoadExtractOptions
        Default ReadOnly Property Item(index As Object) As IHsvLoadExtractOption
    End Interface

    Friend Class LoadExtractOption
        Implements IHsvLoadExtractOption
        Public Property CurrentValue As Object Implements IHsvLoadExtractOption.CurrentValue
    End Class

    ''' <summary>The options of one extract, by option number.</summary>
    Friend Class LoadExtractOptions
        Implements IHsvLoadExtractOptions
        Private ReadOnly options As New Dictionary(Of Integer, IHsvLoadExtractOption)

        Default Public ReadOnly Property Item(index As Object) As IHsvLoadExtractOption Implements IHsvLoadExtractOptions.Item
            Get
                If Not options.ContainsKey(CInt(index)) Then options(CInt(index)) = New LoadExtractOption
                Return options(CInt(index))
            End Get
        End Property
    End Class

    Public Class HsvMetadataLoadACV
        Private Shared ReadOnly SectionNames() As String = {"", "Currencies", "Scenarios", "Entities", "Accounts", "Custom1", "Custom2",
            "Custom3", "Custom4", "ConsolidationMethods", "AppSettings", "SystemAccounts", "ICPs", "Values"}
        ' The dimension of each section, -1 for the sections that are lists of the application.
        Private Shared ReadOnly SectionDimensions() As Integer = {-1, -1, 0, 4, 6, 8, 9, 10, 11, -1, -1, -1, 7, 5}
        Private session As HSVSESSIONLib.HsvSession
        Private ReadOnly options As New LoadExtractOptions

        Public Sub SetSession(session As HSVSESSIONLib.HsvSession)
            session.EnsureOpen()
            Me.session = session
        End Sub

        Public ReadOnly Property ExtractOptions As IHsvLoadExtractOptions
            Get
                Return options
            End Get
        End Property

        ''' <summary>Writes the sections whose options are True, as XML or as delimited text as the file format
        ''' option says, and a log of what was extracted.</summary>
        Public Sub Extract(metadataFile As String, logFile As String)
            session.EnsureOpen()
            Dim app = session.App
            Dim sections As New List(Of KeyValuePair(Of String, List(Of String())))
            Dim log As New List(Of String) From {"Metadata extract of application " & app.Name & " started " & Now.ToString("s")}
            For Each o As HSV_METADATAEXTRACT_OPTION In [Enum].GetValues(GetType(HSV_METADATAEXTRACT_OPTION))
                If o >= HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_FILE_FORMAT OrElse Not CBool(options(o).CurrentValue) Then Continue For
                Dim name = SectionNames(o)
                Dim dimension = SectionDimensions(o)
                Dim items As List(Of String())
                If dimension >= 0 Then
                    Dim members = app.Dimensions(dimension).Members
                    items = members.Select(Function(m) If(m.ParentId < 0, {m.Label}, {m.Label, members(m.ParentId).Label})).ToList()
                Else
                    items = If(app.Lists.ContainsKey(name), app.Lists(name), New List(Of String)).Select(Function(x) {x}).ToList()
                End If
                sections.Add(New KeyValuePair(Of String, List(Of String()))(name, items))
                log.Add("Extracted " & name & ": " & items.Count & " items")
            Next
            If CInt(options(HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_FILE_FORMAT).CurrentValue) = HSV_METALOADEX_FILE_FORMAT.HSV_METALOADEX_XML_FILE Then
                ' The XML written here uses this stub's own layout: a metadata root, one element
                ' per section, and item elements that carry a parent attribute. It is not the HFM
                ' metadata XML format that a real extract produces.
                Dim document As New XElement("metadata", New XAttribute("application", app.Name),
                    sections.Select(Function(s) New XElement(s.Key, s.Value.Select(
                        Function(i) New XElement("item", If(i.Length > 1, New XAttribute("parent", i(1)), Nothing), i(0))))))
                document.Save(metadataFile)
            Else
                Dim delimiter = CStr(options(HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_DELIMITER_CHAR).CurrentValue)
                IO.File.WriteAllLines(metadataFile, sections.SelectMany(
                    Function(s) {"!" & s.Key.ToUpper()}.Concat(s.Value.Select(Function(i) String.Join(delimiter, i)))))
            End If
            log.Add("Metadata extract completed: " & sections.Count & " sections written to " & metadataFile)
            IO.File.WriteAllLines(logFile, log)
        End Sub
    End Class
End Namespace

Namespace HSVCDATALOADLib
    Public Enum HSV_DATAEXTRACT_OPTION
        HSV_DATAEXTRACT_OPT_SCENARIO_SUBSET = 1
        HSV_DATAEXTRACT_OPT_YEAR_SUBSET
        HSV_DATAEXTRACT_OPT_PERIOD_SUBSET
        HSV_DATAEXTRACT_OPT_ENTITY_SUBSET
        HSV_DATAEXTRACT_OPT_PARENT_SUBSET
        HSV_DATAEXTRACT_OPT_ACCOUNT_SUBSET
        HSV_DATAEXTRACT_OPT_VIEW
        HSV_DATAEXTRACT_OPT_DELIMITER_CHAR
        HSV_DATAEXTRACT_OPT_EXTRACT_CALC
    End Enum

    Public Enum HSV_DATA_VIEW
        HSV_DATA_VIEW_SCENARIO
        HSV_DATA_VIEW_YTD
        HSV_DATA_VIEW_PERIODIC
    End Enum

    Public Class HsvcDataLoad
        Private session As HSVSESSIONLib.HsvSession
        Private ReadOnly options As New HSVMETADATALOADACVLib.LoadExtractOptions

        Public Sub SetSession(session As HSVSESSIONLib.HsvSession)
            session.EnsureOpen()
            Me.session = session
        End Sub

        Public ReadOnly Property ExtractOptions As HSVMETADATALOADACVLib.IHsvLoadExtractOptions
            Get
                Return options
            End Get
        End Property

        ''' <summary>Writes one line per stored cell of the scenario, year, periods, entities and accounts set,
        ''' in the view set, calculated cells only when asked; and a log.</summary>
        Public Sub Extract(dataFile As String, logFile As String)
            session.EnsureOpen()
            Dim app = session.App
            Dim value = Function(o As HSV_DATAEXTRACT_OPTION) options(o).CurrentValue
            Dim scenario = CInt(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_SCENARIO_SUBSET))
            Dim year = CInt(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_YEAR_SUBSET))
            Dim periods = Server.IdList(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_PERIOD_SUBSET))
            Dim entities = Server.IdList(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_ENTITY_SUBSET))
            Dim accounts = Server.IdList(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_ACCOUNT_SUBSET))
            Dim withCalculated = CBool(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_EXTRACT_CALC))
            Dim delimiter = CStr(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_DELIMITER_CHAR))
            Dim view = {"", "YTD", "Periodic"}(CInt(value(HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_VIEW)))
            Dim lines = (From c In app.Cells
                        Where c.Ids(0) = scenario AndAlso c.Ids(1) = year AndAlso periods.Contains(c.Ids(2)) AndAlso
                              entities.Contains(c.Ids(4)) AndAlso accounts.Contains(c.Ids(6)) AndAlso (Not c.Calculated OrElse withCalculated)
                        Let cellView = If(view = "", app.Dimensions(0).Members(c.Ids(0)).DefaultView, view)
                        Select String.Join(delimiter,
                            app.Labels(c, cellView).Concat({app.ViewAmount(c, cellView).ToString(CultureInfo.InvariantCulture)}))).ToList()
            IO.File.WriteAllLines(dataFile, lines)
            IO.File.WriteAllLines(logFile, {"Data extract of application " & app.Name & " " & Now.ToString("s"),
                                            "Data extract completed: " & lines.Count() & " lines written to " & dataFile})
        End Sub
    End Class
End Namespace
