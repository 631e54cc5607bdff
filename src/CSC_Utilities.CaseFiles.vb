Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Case files: a text file of name/value records (see updateDefaultFile), the recent file list,
''' leaving the program, autosave and case notes.
''' </summary>
Partial Module CSC_Utilities

    Private Const CASE_FILTER As String = "Case files (*.MO8)|*.MO8|All files (*.*)|*.*"

    ''' <summary>
    ''' Reads a case file into the book and the entry controls. An empty path asks for the file.
    ''' The file becomes the current one and the first recent file, unless it is the default case.
    ''' </summary>
    Public Sub openfile(ByVal sPath As String, ByVal n As Short)
        Dim hFile As Integer
        Dim sName As Object, sValue As Object
        Dim bDefault As Boolean
        If sPath = "" Then
            With FrmMainWin99.CommonDialog1Open
                .Filter = CASE_FILTER
                .FileName = ""
                If .ShowDialog(FrmMainWin99) <> DialogResult.OK Then Exit Sub
                sPath = .FileName
            End With
        End If
        writeLogItem("Opening case file " & sPath, False)
        bDefault = (IO.Path.GetFileName(sPath) = "Default." & gsVersion & "8")
        hFile = FreeFile()
        FileOpen(hFile, sPath, OpenMode.Input)
        Do Until EOF(hFile)
            Input(hFile, sName)
            Input(hFile, sValue)
            If sName <> "VERSION" And IsFieldName(sName) Then
                F1Book1.Selection = F1Book1.get_DefinedName(sName)
                F1Book1.CtlText = CStr(sValue)
            End If
        Loop
        FileClose(hFile)
        ' "Apply settings to previous worksheets when opened": a case takes the firm details kept.
        If GetSetting(Get_sVersion(), "Preferences", "ApplySettings", "False") = "True" And Not bDefault Then
            Dim sFirm As String, sStreet As String, sAddress2 As String, sCity As String, sPhone As String
            getMOPrefs(Get_sVersion(), sFirm, sStreet, sAddress2, sCity, sPhone)
            SaveMOPrefToF1Book(sFirm, sStreet, sAddress2, sCity, sPhone)
        End If

        RefreshControlsFromF1Book()
        SetControlVisibility()
        RefreshAllfieldsFromF1Book()
        If bDefault Then
            SaveSetting(Get_sVersion(), "FILELIST", "Currentfile", "")
            ShowRecentFiles()
        Else
            SetCurrentFile(sPath)
        End If
        F1Book1.Modified = False
    End Sub

    ''' <summary>
    ''' Writes the case to the current file (bResave) or to a file the user names. gbSaveCancelled is set
    ''' when the user cancels.
    ''' </summary>
    Public Sub savefile(ByVal bResave As Boolean, ByVal n As Short)
        Dim sPath As String = GetSetting(Get_sVersion(), "FILELIST", "Currentfile", "")
        Dim hFile As Integer
        gbSaveCancelled = False
        If Not bResave Or sPath = "" Then
            With FrmMainWin99.SaveFileDialog1
                .Filter = CASE_FILTER
                .DefaultExt = "MO8"
                .FileName = IO.Path.GetFileName(sPath)
                If .ShowDialog(FrmMainWin99) <> DialogResult.OK Then
                    gbSaveCancelled = True
                    Exit Sub
                End If
                sPath = .FileName
            End With
        End If
        writeLogItem("Saving case file " & sPath, False)
        hFile = FreeFile()
        FileOpen(hFile, sPath, OpenMode.Output, OpenAccess.Write)
        WriteLine(hFile, "VERSION", My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & " - MR" & GetBSSetting(Get_sVersion(), "Preferences", "CurMaintRel", "Unknown"))
        For Each sName As String In F1Book1.DefinedNames()
            If InStr(F1Book1.get_DefinedName(sName), ":") = 0 Then
                WriteLine(hFile, sName, GetSpecificField(sName))
            End If
        Next
        FileClose(hFile)
        SetCurrentFile(sPath)
    End Sub

    ''' <summary>
    ''' Makes sPath the current file and the first of the eight recent files.
    ''' </summary>
    Private Sub SetCurrentFile(ByVal sPath As String)
        Dim sApp As String = Get_sVersion()
        Dim lst As New List(Of String)
        Dim i As Integer
        lst.Add(sPath)
        For i = 1 To 8
            Dim sFile As String = GetSetting(sApp, "FILELIST", "File" & CStr(i), "")
            If sFile <> "" And sFile <> sPath And lst.Count < 8 Then lst.Add(sFile)
        Next i
        For i = 1 To lst.Count
            SaveSetting(sApp, "FILELIST", "File" & CStr(i), lst(i - 1))
        Next i
        SaveSetting(sApp, "FILELIST", "Currentfile", sPath)
        ShowRecentFiles()
    End Sub

    ''' <summary>
    ''' The File menu's items 1 to 8 name the recent files; unused ones are hidden.
    ''' </summary>
    Public Sub ShowRecentFiles()
        Dim items() As ToolStripMenuItem = {FrmMainWin99.mnufile1, FrmMainWin99.mnufile2, FrmMainWin99.mnufile3, FrmMainWin99.mnufile4, FrmMainWin99.mnufile5, FrmMainWin99.mnufile6, FrmMainWin99.mnufile7, FrmMainWin99.mnufile8}
        Dim i As Integer
        For i = 1 To 8
            Dim sFile As String = GetSetting(Get_sVersion(), "FILELIST", "File" & CStr(i), "")
            items(i - 1).Text = "&" & CStr(i) & " " & sFile
            items(i - 1).Visible = (sFile <> "")
        Next i
    End Sub

    Public Sub recallrecentfile(ByVal iIndex As Short)
        Dim sFile As String = GetSetting(Get_sVersion(), "FILELIST", "File" & CStr(iIndex), "")
        If sFile = "" Then Exit Sub
        If Not IO.File.Exists(sFile) Then
            MsgBox("The file " & sFile & " was not found.", MsgBoxStyle.Exclamation, Get_sFullVersionName(""))
            Exit Sub
        End If
        openfile(sFile, 0)
    End Sub

    ''' <summary>
    ''' Ends the program, first asking to save a changed case (an evaluation copy saves none).
    ''' iRet is set to 2 when the user cancels, and the program goes on.
    ''' </summary>
    Public Sub Exit_The_System(ByRef iRet As Integer)
        Static bEnding As Boolean
        If bEnding Then Exit Sub
        If F1Book1 IsNot Nothing AndAlso F1Book1.Modified AndAlso gsInstallType <> "EVALUATION" Then
            Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Get_sFullVersionName("") & "-File Modified")
                Case MsgBoxResult.Yes
                    savefile(GetSetting(Get_sVersion(), "FILELIST", "Currentfile", "") <> "", 0)
                    If gbSaveCancelled Then
                        iRet = 2
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    iRet = 2
                    Exit Sub
            End Select
            F1Book1.Modified = False
        End If
        bEnding = True
        writeLogItem("Program ended.", False)
        ' As VB's End, this ends the program without the windows' closing code (the main window's
        ' would store again the layout that Reset display deletes). A modal dialog is hidden, which
        ' ends its own message loop; then ExitThread disposes the windows and ends the main loop.
        For Each f As Form In Application.OpenForms
            If f.Modal Then f.Hide()
        Next
        FrmMainWin99.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
    End Sub

    ''' <summary>
    ''' Reads AutoSave (on/off) and AutoSaveMinutes from the settings and sets the timer.
    ''' </summary>
    Public Sub SetGlobalAutoSaveVars(ByVal sAppName As String)
        gbAUTOSAVE = (GetSetting(sAppName, "Preferences", "AutoSave", "False") = "True")
        FrmMainWin99.Timer1.Interval = CInt(Val(GetSetting(sAppName, "Preferences", "AutoSaveMinutes", "10")) * 60000)
        SetautoSaveTimer()
    End Sub

    ''' <summary>
    ''' The autosave timer's work: saves the case to its current file (not in an evaluation copy).
    ''' </summary>
    Public Sub DoAutoSave(ByVal sAppName As String)
        If Not gbAUTOSAVE Or gsInstallType = "EVALUATION" Then Exit Sub
        If GetSetting(sAppName, "FILELIST", "Currentfile", "") = "" Then Exit Sub
        writeLogItem("AutoSave", False)
        savefile(True, 0)
        F1Book1.Modified = False
    End Sub

    ''' <summary>
    ''' Makes a case's notes file, headed with the case's caption, unless it exists.
    ''' </summary>
    Public Sub loadCaseNotes(ByVal sNotesFile As String)
        If IO.File.Exists(sNotesFile) Then Exit Sub
        Dim sHead As String = "Case Notes" & vbCrLf &
            "Court: " & GetSpecificField("COURTNAME") & vbCrLf &
            "Case No.: " & GetSpecificField("CASENO") & vbCrLf &
            "Petitioner: " & GetSpecificField("PETITIONER") & vbCrLf &
            "Respondent: " & GetSpecificField("RESPONDENT") & vbCrLf &
            "Created: " & Format(Now, "MM/dd/yyyy") & vbCrLf & vbCrLf
        IO.File.WriteAllText(sNotesFile, sHead)
    End Sub

End Module
