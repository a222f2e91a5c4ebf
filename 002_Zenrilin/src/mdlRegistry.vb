''' <summary>
''' Wraps the ANSI Win32 registry functions in helpers that check, create and delete keys and that
''' write or read string and DWORD values, each reporting success as a Boolean or a status code.
''' SetKeyValue first makes sure the key exists through CreateNewKey, then opens it and hands the
''' write to SetValueEx. QueryValue opens the key and hands the read to QueryValueEx, which first
''' asks for the value's type and size and then reads with the matching overload. An empty string is
''' stored as a single space and turned back into "" on read. AutostartEnabled uses QueryValue to
''' compare the current user's Run or Runonce entry, named after the assembly, with the running
''' executable's path.
''' </summary>
Module mdlRegistry
    Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    ''' <summary>
    ''' These three declarations alias the same RegQueryValueExA and differ only in how lpData is
    ''' marshalled: as a string buffer, as a ByRef Integer, or as a ByVal Integer, where passing 0
    ''' acts as a null pointer so that only the type and byte size come back.
    ''' </summary>
    Declare Function RegQueryValueExString Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Declare Function RegQueryValueExLong Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Integer, ByRef lpcbData As Integer) As Integer
    Declare Function RegQueryValueExNULL Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As Integer, ByRef lpcbData As Integer) As Integer
    ''' <summary>
    ''' Both declarations alias RegSetValueExA, one passing string data and one passing a 4-byte
    ''' integer by reference.
    ''' </summary>
    Declare Function RegSetValueExString Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByVal lpValue As String, ByVal cbData As Integer) As Integer
    Declare Function RegSetValueExLong Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpValue As Integer, ByVal cbData As Integer) As Integer
    Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Private Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
    Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hKey As Integer, ByVal lpValueName As String) As Integer

    Public Const REG_SZ As Integer = 1
    Public Const REG_DWORD As Integer = 4
    ''' <summary>
    ''' Predefined root handles, written as hex literals that fit the signed Integer handle type the
    ''' declarations use.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_USERS As Integer = &H80000003
    Public Const ERROR_NONE As Short = 0
    Public Const ERROR_BADDB As Short = 1
    Public Const ERROR_BADKEY As Short = 2
    Public Const ERROR_CANTOPEN As Short = 3
    Public Const ERROR_CANTREAD As Short = 4
    Public Const ERROR_CANTWRITE As Short = 5
    Public Const ERROR_OUTOFMEMORY As Short = 6
    Public Const ERROR_INVALID_PARAMETER As Short = 7
    Public Const ERROR_ACCESS_DENIED As Short = 8
    Public Const ERROR_INVALID_PARAMETERS As Short = 87
    Public Const ERROR_NO_MORE_ITEMS As Short = 259
    ''' <summary>
    ''' Every open and create in this module asks for this mask, so KeyExist and QueryValue also
    ''' fail where the key exists but cannot be opened with full access.
    ''' </summary>
    Public Const KEY_ALL_ACCESS As Integer = &H3F
    Public Const REG_OPTION_NON_VOLATILE As Short = 0

    ''' <summary>
    ''' Tests existence by trying to open the key; lhKey is 0 from its declaration unless the open
    ''' sets it, and the close result is ignored either way.
    ''' </summary>
    Public Function KeyExist(ByVal lPredefinedKey As Integer, ByRef sKeyName As String) As Boolean

        Dim lRetVal As Integer

        Dim lhKey As Integer

        lRetVal = RegOpenKeyEx(lPredefinedKey, sKeyName, 0, KEY_ALL_ACCESS, lhKey)

        If lRetVal = ERROR_NONE Then
            KeyExist = True
        Else
            KeyExist = False
        End If

        lRetVal = RegCloseKey(lhKey)


    End Function

    ''' <summary>
    ''' RegCreateKeyEx also opens a key that already exists, so this returns True both for a new key
    ''' and for an existing one; lRegResult receives the disposition and is not read.
    ''' </summary>
    Public Function CreateNewKey(ByVal lPredefinedKey As Integer, ByRef sNewKeyName As String) As Boolean
        Dim lRetVal As Integer
        Dim hNewKey As Integer
        Dim lRegResult As Integer 'VB needs this but it doesn't return any useful info.

        lRetVal = RegCreateKeyEx(lPredefinedKey, sNewKeyName, 0&, vbNullString, REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, 0&, hNewKey, lRegResult)


        If lRetVal = ERROR_NONE Then
            lRetVal = RegCloseKey(hNewKey)
            CreateNewKey = True
        Else
            CreateNewKey = False
            lRetVal = RegCloseKey(hNewKey)
        End If

    End Function


    ''' <summary>
    ''' Returns True only when RegDeleteKey returns zero.
    ''' </summary>
    Public Function DeleteKey(ByVal lPredefinedKey As Integer, ByRef sKeyName As String) As Boolean
        Dim lRetVal As Integer
        lRetVal = RegDeleteKey(lPredefinedKey, sKeyName)


        If lRetVal = ERROR_NONE Then
            DeleteKey = True
        Else
            DeleteKey = False
        End If


    End Function


    ''' <summary>
    ''' lValueType chooses how SetValueEx writes vValueSetting, either REG_SZ or REG_DWORD.
    ''' </summary>
    Public Function SetKeyValue(ByVal lPredefinedKey As Integer, ByRef sKeyName As String, ByRef sValueName As String, ByRef vValueSetting As Object, ByRef lValueType As Integer) As Boolean
        Dim lRetVal As Integer 'result of the SetValueEx function
        Dim hKey As Integer 'handle of open key

        'open the specified key
        Dim sWithNullKeyGoesHere As String = sKeyName
        ' The Boolean result is ignored; a failure here shows up as the open below failing.
        CreateNewKey(lPredefinedKey, sWithNullKeyGoesHere)

        ' vValueSetting is ByRef, so the caller's variable also becomes " ". QueryValue maps " "
        ' back to "", which means a value stored as one real space also reads back as "".
        If vValueSetting Is Nothing OrElse (TypeOf vValueSetting Is String AndAlso CStr(vValueSetting) = "") Then
            ' API doesn't like this, as "null" strings in C are just pointers to NULL.
            vValueSetting = " "
        End If

        lRetVal = RegOpenKeyEx(lPredefinedKey, sKeyName, 0&, KEY_ALL_ACCESS, hKey)

        If lRetVal = ERROR_NONE Then
            lRetVal = SetValueEx(hKey, sValueName, lValueType, vValueSetting)
            If lRetVal = ERROR_NONE Then
                Dim lReturnCode As Integer
                lReturnCode = RegCloseKey(hKey)
                SetKeyValue = True
                Exit Function
            End If
        End If

        ' Reached when either the open or the write fails; hKey may still be 0 here.
        SetKeyValue = False
        lRetVal = RegCloseKey(hKey)

    End Function

    ''' <summary>
    ''' Returns True only when both the open and the delete succeed, closing the handle on either
    ''' path.
    ''' </summary>
    Public Function DeleteValue(ByVal lPredefinedKey As Integer, ByRef sKeyName As String, ByRef sValueName As String) As Boolean
        Dim lRetVal As Integer
        Dim hKey As Integer

        lRetVal = RegOpenKeyEx(lPredefinedKey, sKeyName, 0&, KEY_ALL_ACCESS, hKey)

        If lRetVal = ERROR_NONE Then
            lRetVal = RegDeleteValue(hKey, sValueName)
            If lRetVal = ERROR_NONE Then
                Dim lReturnCode As Integer
                lReturnCode = RegCloseKey(hKey)

                DeleteValue = True
                Exit Function
            End If
        End If

        DeleteValue = False
        lRetVal = RegCloseKey(hKey)

    End Function

    ''' <summary>
    ''' Returns vbNullString when the key cannot be opened. The status from QueryValueEx is not
    ''' checked, so a missing value or an unsupported type also comes back as the initial
    ''' vbNullString.
    ''' </summary>
    Public Function QueryValue(ByVal lPredefinedKey As Integer, ByRef sKeyName As String, ByRef sValueName As String) As Object

        Dim lRetVal As Integer
        Dim hKey As Integer
        Dim vValue As Object
        vValue = vbNullString

        lRetVal = RegOpenKeyEx(lPredefinedKey, sKeyName, 0&, KEY_ALL_ACCESS, hKey)
        'get the data
        If lRetVal = ERROR_NONE Then

            lRetVal = QueryValueEx(hKey, sValueName, vValue)

            ' handle values that may have been saved as ""
            ' (see SetKeyValue)
            If TypeOf vValue Is String AndAlso CStr(vValue) = " " Then
                vValue = ""
            End If
            QueryValue = vValue
            ' Always close the handle.  If you don't some other program can't access the key
            lRetVal = RegCloseKey(hKey)
        Else

            QueryValue = vValue

            lRetVal = RegCloseKey(hKey)


        End If
    End Function
    ''' <summary>
    ''' For REG_SZ the byte count is Len + 1 to cover the terminating null the ANSI marshaller
    ''' appends, so "abc" is written as 4 bytes. REG_DWORD always writes 4 bytes.
    ''' </summary>
    Public Function SetValueEx(ByVal hKey As Integer, ByRef sValueName As String, ByRef lType As Integer, ByRef vValue As Object) As Integer

        Dim lValue As Integer
        Dim sValue As String
        Dim lRetVal As Integer


        Select Case lType
            Case REG_SZ
                sValue = vValue
                lRetVal = RegSetValueExString(hKey, sValueName, 0&, lType, sValue, Len(sValue) + 1)
            Case REG_DWORD
                lValue = vValue
                lRetVal = RegSetValueExLong(hKey, sValueName, 0&, lType, lValue, 4)

        End Select

        SetValueEx = lRetVal
    End Function
    ''' <summary>
    ''' Returns ERROR_NONE with vValue filled, -1 for a failed size query or an unsupported type, or
    ''' ERROR_BADKEY if a runtime error is raised.
    ''' </summary>
    Public Function QueryValueEx(ByVal lhKey As Integer, ByVal szValueName As String, ByRef vValue As Object) As Integer
        On Error GoTo QueryValueExError
        Dim cch As Integer
        Dim lrc As Integer
        Dim lType As Integer
        Dim lValue As Integer
        Dim sValue As String
        'Determine the size and type of data to be read
        lrc = RegQueryValueExNULL(lhKey, szValueName, 0&, lType, 0&, cch)

        If lrc <> ERROR_NONE Then
            QueryValueEx = -1

            Exit Function

        End If
        Select Case lType
            ' For strings
            Case REG_SZ

                ' The buffer is filled with cch null characters so the API has room for the whole
                ' value.
                sValue = New String(Chr(0), cch)
                lrc = RegQueryValueExString(lhKey, szValueName, 0&, lType, sValue, cch)

                If lrc = ERROR_NONE Then
                    ' Drops the terminating null; for a stored "abc", cch is 4 and Left keeps 3
                    ' characters.
                    vValue = Left(sValue, cch - 1)
                Else

                    vValue = Nothing

                End If

                ' For DWORDS

            Case REG_DWORD

                ' cch still holds the size from the first call, which is 4 for a DWORD.
                lrc = RegQueryValueExLong(lhKey, szValueName, 0&, lType, lValue, cch)

                If lrc = ERROR_NONE Then vValue = lValue
            ' Any other type, such as expandable or binary data, leaves vValue unchanged.
            Case Else


                'all other data types not supported
                lrc = -1

        End Select
        QueryValueEx = lrc


        Exit Function


' Any runtime error in the body, for example a failed conversion, lands here and reports
' ERROR_BADKEY (2).
QueryValueExError:
        QueryValueEx = ERROR_BADKEY

        Exit Function
    End Function

    ''' <summary>
    ''' bRunOnce switches the lookup from the Run key to Runonce; registry key names ignore case.
    ''' </summary>
    Public Function AutostartEnabled(Optional ByRef bRunOnce As Boolean = False) As Boolean
        Dim sSubKey As String
        Dim sVName As String
        Dim sCName As String

        AutostartEnabled = False
        sSubKey = "Software\Microsoft\Windows\CurrentVersion\Run"
        If (bRunOnce) Then
            sSubKey = sSubKey & "once"
        End If
        sVName = My.Application.Info.AssemblyName
        ' For an assembly named App in C:\Tools, the expected data is "C:\Tools\App.exe".
        sCName = My.Application.Info.DirectoryPath + "\" + My.Application.Info.AssemblyName + ".exe"

        ' A missing value gives vbNullString from QueryValue, which never equals the non-empty
        ' sCName, so the result is False.
        If QueryValue(HKEY_CURRENT_USER, sSubKey, sVName) = sCName Then
            AutostartEnabled = True
        Else
            AutostartEnabled = False
        End If

    End Function


End Module
