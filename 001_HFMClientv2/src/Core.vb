Option Strict Off
Option Explicit On

''' <summary>
''' Members are shared by every form, so all screens see one set of connection values.
''' </summary>
Module Core

#Region "Variables"

    ' Declarations needed for HFM connection/application related objects
    Public oClientUI As HSXCLIENTUILib.HsxClientUI
    ''' <summary>
    ''' Created when the module is first used; the other HFM objects stay Nothing until assigned.
    ''' </summary>
    Public oClient As New HSXCLIENTLib.HsxClient
    Public oSession As HSVSESSIONLib.HsvSession
    Public oServer As HSXSERVERLib.HsxServer
    Public oSystemInfo As HSVSYSTEMINFOLib.HsvSystemInfo
    Public oMetadataLoadACV As HSVMETADATALOADACVLib.HsvMetadataLoadACV
    Public oMetadataLoadOptions As HSVMETADATALOADACVLib.IHsvLoadExtractOptions
    Public oMetadataLoadOption As HSVMETADATALOADACVLib.IHsvLoadExtractOption
    Public oSecurity As HSVSECURITYACCESSLib.HsvSecurityAccess
    Public oForm As AxHSVPOVSELECTIONLib.AxHsvPOVSelection

    ' Dimension a string for the server name as that is the only static part of the TaskList object
    Public sServer As String = vbNullString
    Public sProduct As String = vbNullString
    Public sApplication As String = vbNullString
    Public sUserName As String = vbNullString
    Public boolIsAppAdmin As Boolean = False

#End Region

End Module
