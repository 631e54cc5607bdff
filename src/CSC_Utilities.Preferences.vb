Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' The general preferences of the Options dialog, kept in the settings under the application
''' name that Get_sVersion returns, section "Preferences". The key names are those that Main,
''' File > New and getOtherMOPrefs read.
''' </summary>
Partial Module CSC_Utilities

    Private Const PREF_SECTION As String = "Preferences"

    ''' <summary>
    ''' Reads the preferences of version sVersion (Get_sVersion when empty): the print choices
    ''' (printwks, printdetails, printcover), the default file folder (Def_file_locs), ShowSplash,
    ''' ApplySettings, AutoFilename and PrintOneFile. ShowSplash is "True" unless stored
    ''' otherwise, as Main reads it; a missing folder or print choice is empty.
    ''' </summary>
    Public Sub getprefFromReg(ByRef sVersion As String, ByRef sPrintWks As String, ByRef sPrintDetails As String, ByRef sPrintCover As String, ByRef sDefFileLocs As String, ByRef sShowSplash As String, ByRef sApplySettings As String, ByRef sAutoFilename As String, ByRef sPrintOneFile As String)
        Dim sApp As String = PrefAppName(sVersion)

        sPrintWks = GetSetting(sApp, PREF_SECTION, "printwks", "")
        sPrintDetails = GetSetting(sApp, PREF_SECTION, "printdetails", "")
        sPrintCover = GetSetting(sApp, PREF_SECTION, "printcover", "")
        sDefFileLocs = GetSetting(sApp, PREF_SECTION, "Def_file_locs", "")
        sShowSplash = GetSetting(sApp, PREF_SECTION, "ShowSplash", "True")
        sApplySettings = GetSetting(sApp, PREF_SECTION, "ApplySettings", "False")
        sAutoFilename = GetSetting(sApp, PREF_SECTION, "AutoFilename", "False")
        sPrintOneFile = GetSetting(sApp, PREF_SECTION, "PrintOneFile", "False")
    End Sub

    ''' <summary>
    ''' Stores the preferences under Get_sVersion, in the order getprefFromReg reads them (the
    ''' eighth, the jurisdiction type, as JurisTypePref). An empty value means "not given here"
    ''' and leaves the stored one as it is: SvPrefs always passes the first three empty, and
    ''' SetPrefsFromOlderVersion passes only what the older version had. The folder is stored
    ''' ending with a separator, since Main and File > New append the file name to it.
    ''' </summary>
    Public Sub SavePrefToReg(ByVal sPrintWks As String, ByVal sPrintDetails As String, ByVal sPrintCover As String, ByVal sDefFileLoc As String, ByVal sShowSplash As String, ByVal sApplySetting As String, ByVal sAutoFilename As String, ByVal sJurisTypePref As String)
        Dim sApp As String = Get_sVersion()

        SavePrefIfGiven(sApp, "printwks", sPrintWks)
        SavePrefIfGiven(sApp, "printdetails", sPrintDetails)
        SavePrefIfGiven(sApp, "printcover", sPrintCover)
        If Trim(sDefFileLoc & "") <> "" Then
            SavePrefIfGiven(sApp, "Def_file_locs", FolderWithSeparator(sDefFileLoc))
        End If
        SavePrefIfGiven(sApp, "ShowSplash", sShowSplash)
        SavePrefIfGiven(sApp, "ApplySettings", sApplySetting)
        SavePrefIfGiven(sApp, "AutoFilename", sAutoFilename)
        SavePrefIfGiven(sApp, "JurisTypePref", sJurisTypePref)
    End Sub

    ''' <summary>
    ''' The folder sFolder (trimmed) ending with a path separator; a folder that already ends with
    ''' "\" or "/" is kept as it is. An empty folder stays empty.
    ''' </summary>
    Public Function FolderWithSeparator(ByVal sFolder As String) As String
        sFolder = Trim(sFolder & "")
        If sFolder = "" Then
            FolderWithSeparator = ""
        ElseIf sFolder.EndsWith("\") Or sFolder.EndsWith("/") Then
            FolderWithSeparator = sFolder
        Else
            FolderWithSeparator = sFolder & IO.Path.DirectorySeparatorChar
        End If
    End Function

    Private Function PrefAppName(ByVal sVersion As String) As String
        If Trim(sVersion & "") = "" Then
            PrefAppName = Get_sVersion()
        Else
            PrefAppName = sVersion
        End If
    End Function

    Private Sub SavePrefIfGiven(ByVal sApp As String, ByVal sKey As String, ByVal sValue As String)
        If sValue Is Nothing OrElse sValue = "" Then Exit Sub
        SaveSetting(sApp, PREF_SECTION, sKey, sValue)
    End Sub

End Module
