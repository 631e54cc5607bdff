Option Strict Off
Option Explicit On

''' <summary>
''' The settings that the installer and the licence process keep (keycode, order number, help
''' and default file folders). They live beside the user's preferences, under the application
''' name that Get_sVersion returns.
''' </summary>
Module BSREgSettings
    Public Function GetBSSetting(ByVal sAppName As String, ByVal sSection As String, ByVal sKey As String, Optional ByVal sDefault As String = "") As String
        GetBSSetting = GetSetting(sAppName, sSection, sKey, sDefault)
    End Function

    Public Sub SaveBSSetting(ByVal sAppName As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        SaveSetting(sAppName, sSection, sKey, sValue)
    End Sub
End Module
