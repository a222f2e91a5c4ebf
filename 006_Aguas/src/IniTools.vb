Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.InteropServices


Public Module IniTools

    Private sBuffer As String

    Public Sub IniDeleteKey(ByVal sSection As String, ByVal sKey As String, ByVal sIniFile As String)
        ' The value is passed as 0, a null pointer, so the key is removed instead of being
        ' written.
        WritePrivateProfileString(sSection, sKey, 0, sIniFile)
    End Sub

    Public Sub IniDeleteSection(ByVal sSection As String, ByVal sIniFile As String)
        ' The key is passed as 0, a null pointer, so the entire section is removed.
        WritePrivateProfileString(sSection, 0, 0, sIniFile)
    End Sub

    ''' <summary>
    ''' gets a value for a specified ini file, section and key.
    ''' </summary>
    ''' <param name="sSection">the ini file section containing the required key</param>
    ''' <param name="sKeyName">the key for which to retrieve the value</param>
    ''' <param name="sFileName">the full path and name of the required Ini file</param>
    ''' <returns>the value for the specified key</returns>
    Public Function GetFromINI(ByVal sSection As String, ByVal sKeyName As String, ByVal sFileName As String) As String
        Dim iRetLength As Integer
        Dim sRetBuf As String
        ' The API writes into this preallocated buffer. A value longer than 254 characters is cut
        ' short, because one slot is kept for the terminating null.
        sRetBuf = New String(Chr(0), 255)
        iRetLength = GetPrivateProfileString(sSection, sKeyName, "", sRetBuf, Len(sRetBuf), sFileName)
        ' A missing key returns 0 because the default passed in is "".
        If iRetLength = 0 Then
            Return ""
        Else
            Return Left(sRetBuf, iRetLength)
        End If
    End Function

    ''' <summary>
    ''' writes a value to the specified ini file and section, at the specified key.
    ''' if the section does not exist in the ini file, it will be appended to the end of the file as 
    ''' [sSection]
    ''' </summary>
    ''' <param name="sValue">the value to be written</param>
    ''' <param name="sSection">the section in which to look for the keyname</param>
    ''' <param name="sKeyName">the name of the key for which the value is to be associated</param>
    ''' <param name="sFileName">the full path and name of the ini file</param>
    ''' <remarks>format keyname=keyvalue</remarks>
    Public Sub WriteToINI(ByVal sValue As String, ByVal sSection As String, ByVal sKeyName As String, ByVal sFileName As String)
        WritePrivateProfileString(sSection, sKeyName, sValue, sFileName)
    End Sub

    ''' <summary>
    ''' fills an array with all of the keys and values for a given Ini file and section
    ''' </summary>
    ''' <param name="sSection">the ini file section for which to retrieve all key/values</param>
    ''' <param name="sFileName">the full path and name of the ini file</param>
    ''' <returns>an array of the keys and values in the section</returns>
    ''' <remarks>keys and values are split apart and follow each other in the array</remarks>
    Public Function IniGetSection(ByVal sSection As String, ByVal sFileName As String) As String()
        Dim lSize As Integer
        ' For an empty or missing section, a one-element array holding Nothing is returned.
        Dim asKeys(0) As String
        sBuffer = New String(Chr(0), 32767)
        lSize = GetPrivateProfileSection(sSection, sBuffer, sBuffer.Length, sFileName)
        If lSize > 0 Then
            sBuffer = sBuffer.Substring(0, lSize - 1).TrimEnd
            ' Entries arrive as key=value strings separated by nulls. Splitting each entry at its
            ' first equals sign gives a flat array of key, value, key, value.
            Dim asParts As New List(Of String)
            For Each sEntry As String In sBuffer.Split(Chr(0))
                asParts.AddRange(sEntry.Split(New Char() {"="c}, 2))
            Next
            asKeys = asParts.ToArray()
        End If
        Return asKeys
    End Function

    ''' <summary>
    ''' fills an array with all of the available sections of the specified ini file
    ''' </summary>
    ''' <param name="sFileName">the full path and name of the ini file</param>
    ''' <returns>a list of available sections</returns>
    Public Function IniGetSections(ByVal sFileName As String) As String()
        Dim lSize As Integer
        ' A file with no sections returns a one-element array holding Nothing.
        Dim asSections(0) As String
        sBuffer = New String(Chr(0), 32767)
        lSize = GetPrivateProfileSectionNames(sBuffer, sBuffer.Length, sFileName)
        If lSize > 0 Then
            sBuffer = sBuffer.Substring(0, lSize - 1).TrimEnd
            ' Section names arrive separated by nulls.
            asSections = sBuffer.Split(Chr(0))
        End If
        Return asSections
    End Function

End Module
