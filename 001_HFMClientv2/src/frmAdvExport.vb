' Lets the user check scenarios, years, periods, entities and accounts in the shared POV selector
' control, then runs the data extract into a chosen folder, writing one file for each checked
' scenario-year pair. The Load handler sets up that control: it enables dimensions 0, 1, 2, 4 and
' 6 with checkboxes, disables the rest, docks the control inside the group box and initializes it
' with the core session. The Go handler reads the checked members back by those same dimension
' indices, so the two lists must stay in step. The folder buttons fill in and open the output
' folder field.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Friend Class frmAdvExport
    Inherits System.Windows.Forms.Form

    'SUBROUTINES, PROCEDURES, FUNCTIONS, EVENTS
    '---------------------------------------------------------------------------------------

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        End
    End Sub

    Private Sub cmdGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGo.Click

        ' The data extract takes one scenario and one year, so one file is written for each checked
        ' Scenario x Year pair, named by the template; the checked periods, entities and accounts
        ' go into every file.
        Dim vMembers(6) As Object
        Dim vParents(6) As Object
        Dim lDim As Integer
        Dim oDataLoad As HSVCDATALOADLib.HsvcDataLoad
        Dim sScenario As String = vbNullString
        Dim sYear As String = vbNullString
        Dim sFileName As String
        Dim iFileCount As Integer = 0
        ' Taken once before the loop, so every file in one run gets the same #DateTime# text,
        ' formed as eight date digits, an underscore and six time digits.
        Dim sDateTime As String = Format(Now, "yyyyMMdd_HHmmss")

        ' Trim catches a blank or spaces-only entry before Directory.Exists is consulted, and the
        ' check runs before any member is read.
        If Trim(txtFileFolder.Text) = "" OrElse Not System.IO.Directory.Exists(txtFileFolder.Text) Then
            MsgBox("The specified folder does not exist!", MsgBoxStyle.Critical, "File Folder Location Error")
            Exit Sub
        End If

        ' Only the dimensions given checkboxes in Load are read, and an empty selection in any one
        ' of them stops the export before the data load object is created.
        For Each lDim In New Integer() {0, 1, 2, 4, 6}
            oFormPOV.GetCheckedItems(lDim, vMembers(lDim), vParents(lDim))
            If IsNothing(vMembers(lDim)) Then
                MsgBox("You must select at least one member from each dimension!", MsgBoxStyle.Exclamation, "Data Export")
                Exit Sub
            End If
        Next

        Cursor.Current = Cursors.WaitCursor

        ' Every option set before the loop stays on this one HsvcDataLoad object, so only the
        ' scenario and year subsets change from file to file.
        Try
            oDataLoad = New HSVCDATALOADLib.HsvcDataLoad
            oDataLoad.SetSession(Core.oSession)
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_PERIOD_SUBSET).CurrentValue = vMembers(2)
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_ENTITY_SUBSET).CurrentValue = vMembers(4)
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_PARENT_SUBSET).CurrentValue = vParents(4)
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_ACCOUNT_SUBSET).CurrentValue = vMembers(6)
            ' RadioButton1 selects YTD and RadioButton2 selects periodic; when neither is checked,
            ' the scenario's own view is used.
            If RadioButton1.Checked Then
                oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_VIEW).CurrentValue = HSVCDATALOADLib.HSV_DATA_VIEW.HSV_DATA_VIEW_YTD
            ElseIf RadioButton2.Checked Then
                oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_VIEW).CurrentValue = HSVCDATALOADLib.HSV_DATA_VIEW.HSV_DATA_VIEW_PERIODIC
            Else
                oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_VIEW).CurrentValue = HSVCDATALOADLib.HSV_DATA_VIEW.HSV_DATA_VIEW_SCENARIO
            End If
            ' The delimiter is passed exactly as typed, with no check in this handler.
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_DELIMITER_CHAR).CurrentValue = TextBox3.Text
            oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_EXTRACT_CALC).CurrentValue = CheckBox2.Checked

            ' vMembers(0) is typed Object, so this loop depends on the late binding that Option
            ' Strict Off allows, and each element is converted to an Integer member ID; GetLabel
            ' fills sScenario by reference for the file name and status text.
            For Each lScenario As Integer In vMembers(0)
                Core.oSession.Metadata.Scenarios.GetLabel(lScenario, sScenario)
                oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_SCENARIO_SUBSET).CurrentValue = lScenario
                For Each lYear As Integer In vMembers(1)
                    Core.oSession.Metadata.Years.GetLabel(lYear, sYear)
                    oDataLoad.ExtractOptions(HSVCDATALOADLib.HSV_DATAEXTRACT_OPTION.HSV_DATAEXTRACT_OPT_YEAR_SUBSET).CurrentValue = lYear

                    ' String.Replace is case-sensitive, so tokens must match exactly; for example,
                    ' "#App#_#Scenario#_#Year#.txt" with application X, scenario S and year Y
                    ' becomes "X_S_Y.txt", and its log is "X_S_Y.log".
                    sFileName = txtFileNameTemplate.Text.Replace("#App#", Core.sApplication).Replace("#Scenario#", sScenario).Replace("#Year#", sYear).Replace("#DateTime#", sDateTime)
                    lblStatus.Text = "Exporting " & sScenario & " " & sYear & " to " & sFileName & "..."
                    ' The loop runs on the UI thread without yielding, so Refresh is needed to
                    ' repaint the label before each extract blocks.
                    lblStatus.Refresh()

                    ' The log sits beside the data file, under the same name ending in .log.
                    oDataLoad.Extract(System.IO.Path.Combine(txtFileFolder.Text, sFileName), System.IO.Path.Combine(txtFileFolder.Text, System.IO.Path.ChangeExtension(sFileName, ".log")))
                    ' The count rises only after Extract returns; an exception jumps to Catch, so
                    ' files from earlier pairs stay on disk and no summary count is shown.
                    iFileCount = iFileCount + 1
                Next
            Next

            lblStatus.Text = "Ready"
            Cursor.Current = Cursors.Default
            MsgBox(CStr(iFileCount) & " data file(s) written to " & txtFileFolder.Text, MsgBoxStyle.Information, "Data Export")

        Catch ex As Exception
            ' One catch covers the session setup and every pair, so a failure on any pair skips
            ' all the pairs after it.
            lblStatus.Text = "Export failed"
            Cursor.Current = Cursors.Default
            MsgBox("Error occured during the data export : " & ex.Message, MsgBoxStyle.Critical, "Data Export")
        End Try

    End Sub



    ''' <summary>
    ''' Checkboxes are enabled on dimensions 0, 1, 2, 4 and 6 and removed from 3, 5 and 7 to 11,
    ''' which matches the indices the Go handler reads.
    ''' </summary>
    Private Sub frmAdvExport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Cursor.Current = Cursors.WaitCursor


        Try

            oFormPOV.EnableDimension(0, True)
            oFormPOV.ShowCheckBoxes(0, True)
            oFormPOV.EnableDimension(1, True)
            oFormPOV.ShowCheckBoxes(1, True)
            oFormPOV.EnableDimension(2, True)
            oFormPOV.ShowCheckBoxes(2, True)
            oFormPOV.EnableDimension(4, True)
            oFormPOV.ShowCheckBoxes(4, True)
            oFormPOV.EnableDimension(6, True)
            oFormPOV.ShowCheckBoxes(6, True)
            oFormPOV.EnableDimension(8, False)
            oFormPOV.ShowCheckBoxes(8, False)
            oFormPOV.EnableDimension(9, False)
            oFormPOV.ShowCheckBoxes(9, False)
            oFormPOV.EnableDimension(10, False)
            oFormPOV.ShowCheckBoxes(10, False)
            oFormPOV.EnableDimension(11, False)
            oFormPOV.ShowCheckBoxes(11, False)


            oFormPOV.EnableDimension(7, False)
            oFormPOV.ShowCheckBoxes(7, False)
            oFormPOV.EnableDimension(3, False)
            oFormPOV.ShowCheckBoxes(3, False)
            oFormPOV.EnableDimension(5, False)
            oFormPOV.ShowCheckBoxes(5, False)

            ' Placing the control inside the group box means its docking and size apply within
            ' that box rather than the whole form.
            oFormPOV.Parent = gbDataSubset

            oFormPOV.Dock = System.Windows.Forms.DockStyle.Left
            oFormPOV.Height = 245
            oFormPOV.Width = 616

            oFormPOV.Visible = True

            ' Initialize runs last, after the dimensions and placement are set, with the same
            ' session the Go handler later gives to the data load.
            oFormPOV.Initialize(Core.oSession)

        Catch ex As Exception
            ' A setup failure only shows a message; the form still opens, and the cursor is reset
            ' below in either case.
            MsgBox("Error occured creating ActiveX control : " & ex.Message)
        End Try



        Me.Refresh()
        Cursor.Current = Cursors.Default


    End Sub


    Private Sub gbDataSubset_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbDataSubset.Enter

    End Sub


    Private Sub lblFileFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFileFolder.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub txtFileFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileFolder.TextChanged
        ' The view button is enabled whenever the field is non-blank; whether the folder exists is
        ' checked only when the button is clicked.
        If Trim(txtFileFolder.Text) <> "" Then
            btnViewFileFolder.Enabled = True
        Else
            btnViewFileFolder.Enabled = False
        End If

    End Sub

    Private Sub txtFileNameTemplate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileNameTemplate.TextChanged

    End Sub

    Private Sub btnSelectFileFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFileFolder.Click
        'This will generate a folder selection wizard and save the result in the data folder field

        'Configure folder browser dialog properties
        FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer

        ' Let the user create a new folder
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.Description = "Select Folder for Data Export Files"

        'then open the dialog
        '---------------------------------------------------------------------------------------------------
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFileFolder.Text = FolderBrowserDialog1.SelectedPath
        Else
            MsgBox("Folder Selection Cancelled", MsgBoxStyle.Information, "Data Export Folder Selection")
        End If

    End Sub

    Private Sub btnViewFileFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFileFolder.Click
        'check if the folder exists.
        Dim DatafolderInfo As New System.IO.DirectoryInfo(txtFileFolder.Text)
        'it exists, open it in Explorer
        '---------------------------------------------------------------------------------------------------
        If DatafolderInfo.Exists Then
            ' The folder path is passed as Explorer's argument, so Explorer opens directly at that
            ' folder.
            System.Diagnostics.Process.Start("explorer.exe", txtFileFolder.Text)
        Else
            'it doesn't exist. Tell the user.
            MsgBox("The specified folder does not exist!", MsgBoxStyle.Critical, "File Folder Location Error")
        End If

    End Sub
End Class
