''' <summary>
''' Lets the user pick which metadata categories to extract from the application behind the shared
''' oSession, name an output file and a log file, and run the extract. Each checkbox in
''' grpMetadataOptions sets one option on a new HsvMetadataLoadACV object, and the output file's
''' extension decides the file format. Both file pickers reuse OpenFileDialog1 as a save-as prompt.
''' The view buttons open either file in Notepad once it exists, so the output and the log can be
''' checked after an extract.
''' </summary>
Public Class frmExtractMetadata

    ''' <summary>
    ''' Only direct children of grpMetadataOptions are visited, so a checkbox placed in another
    ''' container inside the group would not be changed.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        For Each oControl As Control In grpMetadataOptions.Controls
            If TypeOf oControl Is CheckBox Then
                DirectCast(oControl, CheckBox).Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like btnSelectAll_Click and has the same direct-children limit.
    ''' </summary>
    Private Sub btnDeselectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        For Each oControl As Control In grpMetadataOptions.Controls
            If TypeOf oControl Is CheckBox Then
                DirectCast(oControl, CheckBox).Checked = False
            End If
        Next
    End Sub

    Private Sub btnMetadataFilePicker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMetadataFilePicker.Click
        ' OpenFileDialog1 is shared with btnLogFilePicker_Click, so every property, including the
        ' filter and default extension, is set again here rather than kept from the last use.
        ' CheckFileExists is off so a file that does not exist yet can be named as the extract
        ' target.
        With OpenFileDialog1
            .CheckFileExists = False
            .CheckPathExists = True
            .DefaultExt = ".xml"
            .FileName = ""
            .Filter = "XML Files(*.xml)|*.xml|HFM Application Files(*.app)|*.app|All Files(*.*)|*.*"
            .Title = "Save As..."
            .ValidateNames = True
        End With

        ' Cancelling the dialog leaves the text box value unchanged.
        If (OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            txtMetadataFileName.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub btnLogFilePicker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogFilePicker.Click
        ' Resets the shared dialog the same way as the metadata picker, but with a log filter and
        ' default extension.
        With OpenFileDialog1
            .CheckFileExists = False
            .CheckPathExists = True
            .DefaultExt = ".log"
            .FileName = ""
            .Filter = "Log Files(*.log)|*.log|All Files(*.*)|*.*"
            .Title = "Save As..."
            .ValidateNames = True
        End With

        If (OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            txtLogFilename.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnViewMetadata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewMetadata.Click
        ' The empty check comes first and short-circuits, so File.Exists is never asked about an
        ' empty path.
        If txtMetadataFileName.Text <> "" AndAlso IO.File.Exists(txtMetadataFileName.Text) Then
            Process.Start("notepad.exe", txtMetadataFileName.Text)
        Else
            MsgBox("Invalid File, Nothing to Show")
        End If
    End Sub

    Private Sub btnViewLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLogFile.Click
        If txtLogFilename.Text <> "" AndAlso IO.File.Exists(txtLogFilename.Text) Then
            Process.Start("notepad.exe", txtLogFilename.Text)
        Else
            MsgBox("Invalid File, Nothing to Show")
        End If
    End Sub

    Private Sub btnExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtract.Click
        ' All three inputs must be non-empty. The paths are not checked for existence here, since
        ' the output file need not exist yet.
        If txtMetadataFileName.Text <> "" And txtLogFilename.Text <> "" And txtDelimiterCharacter.Text <> "" Then
            ' Each click builds a fresh extractor and binds it to the shared oSession before any
            ' option is set.
            oMetadataLoadACV = New HSVMETADATALOADACVLib.HsvMetadataLoadACV
            oMetadataLoadACV.SetSession(oSession)
            oMetadataLoadOptions = oMetadataLoadACV.ExtractOptions

            ' CheckBox1 to CheckBox13 map in turn to currencies, scenarios, entities, accounts,
            ' Custom1 to Custom4, consolidation methods, application settings, system accounts,
            ' ICPs and values. Swapping or renaming these boxes changes which category each one
            ' controls.
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CURRENCIES).CurrentValue = CheckBox1.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_SCENARIOS).CurrentValue = CheckBox2.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_ENTITIES).CurrentValue = CheckBox3.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_ACCOUNTS).CurrentValue = CheckBox4.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CUSTOM1).CurrentValue = CheckBox5.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CUSTOM2).CurrentValue = CheckBox6.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CUSTOM3).CurrentValue = CheckBox7.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CUSTOM4).CurrentValue = CheckBox8.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_CONSOLMETHODS).CurrentValue = CheckBox9.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_APPSETTINGS).CurrentValue = CheckBox10.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_SYSTEMACCOUNTS).CurrentValue = CheckBox11.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_ICPS).CurrentValue = CheckBox12.Checked
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_VALUES).CurrentValue = CheckBox13.Checked
            ' The delimiter text is passed exactly as typed, since only emptiness is checked
            ' above.
            oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_DELIMITER_CHAR).CurrentValue = txtDelimiterCharacter.Text

            ' Only the last three characters are compared, and the comparison ignores case. For
            ' example, "C:\out\meta.Xml" gives the XML format, while "meta.app" or "meta.txt"
            ' falls through to the ASCII format.
            If UCase(Microsoft.VisualBasic.Right(txtMetadataFileName.Text, 3)) = "XML" Then
                oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_FILE_FORMAT).CurrentValue = HSVMETADATALOADACVLib.HSV_METALOADEX_FILE_FORMAT.HSV_METALOADEX_XML_FILE
            Else
                oMetadataLoadACV.ExtractOptions(HSVMETADATALOADACVLib.HSV_METADATAEXTRACT_OPTION.HSV_MDEXTRACT_OPT_FILE_FORMAT).CurrentValue = HSVMETADATALOADACVLib.HSV_METALOADEX_FILE_FORMAT.HSV_METALOADEX_ASCII_FILE
            End If

            ' If Extract raises an error, the completion message below is not shown.
            oMetadataLoadACV.Extract(txtMetadataFileName.Text, txtLogFilename.Text)
            MsgBox("Metadata Extract Complete!")
        Else
            MsgBox("Metadata Extract Cancelled, please confirm filename are valid and a delimiter character has been specified!")
        End If
    End Sub
End Class
