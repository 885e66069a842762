' Shared utility routines: choose the next free numbered file name in a folder, produce MD5 hex
' digests of strings and files, and test or create registry keys. The registry functions both go
' through OpenKeyRoot, which maps this class's integer hive constants and a 32/64-bit flag to an
' opened base key. The hashing functions report failure as an empty string, while NextFileName and
' the registry functions (except RegKeyExists) pass exceptions on to the caller.
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Public Class commLib

    ''' <summary>
    ''' Arbitrary hive selectors understood only by OpenKeyRoot; any other integer makes it throw.
    ''' </summary>
    Public Const prREG_CLASS_ROOT As Integer = 1528
    Public Const prREG_CURRENT_USER As Integer = 1538
    Public Const prREG_LOCAL_MACHINE As Integer = 1548
    Public Const prREG_USERS As Integer = 1558
    Public Const prREG_CURRENT_CONFIG As Integer = 1568

    ''' <summary>
    ''' Probes sFolder\sBaseName000sExt, then 001, 002 and so on, and returns the first path that
    ''' does not exist; for example, if img000.jpg and img001.jpg exist, the result ends in
    ''' img002.jpg.
    ''' </summary>
    Public Shared Function NextFileName(ByVal sFolder As String, ByVal sBaseName As String, ByVal sExt As String, Optional ByVal iStartSuffix As Integer = 0) As String
        Try
            Dim i As Integer, sTest As String
            sTest = ""
            i = 0
            sTest = sFolder & "\" & sBaseName & i.ToString("000") & sExt
            Do While IO.File.Exists(sTest)
                i = i + 1
                sTest = sFolder & "\" & sBaseName & i.ToString("000") & sExt
                ' Gives up with an exception once the counter passes 10000, so a full folder
                ' cannot loop forever.
                If i > 10000 Then
                    Throw New System.ApplicationException("File Name Suffix Exeeded 10,000 (506)")
                End If
            Loop
            ' Doubled backslashes, such as those produced when sFolder already ends in "\", are
            ' collapsed, but a leading UNC "\\" is kept: "\\srv\share\" gives
            ' "\\srv\share\img000.jpg".
            If sTest.StartsWith("\\") Then Return "\" & sTest.Substring(1).Replace("\\", "\")
            Return sTest.Replace("\\", "\")
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the MD5 of the UTF-8 bytes as 32 uppercase hex characters; blank or whitespace-only
    ''' input returns an empty string, and Nothing also ends in the outer handler with an empty
    ''' string.
    ''' </summary>
    Public Shared Function HashString(ByVal sBase As String) As String
        Try
            ' Return a string representing the 128-bit
            ' MD5 hash of a string.
            If sBase.Trim.Length = 0 Then Return ""
            Dim byteHash() As Byte

            ' Create an MD5CryptoServiceProvider object.
            Dim Md5 As New Security.Cryptography.MD5CryptoServiceProvider()
            Dim HashEncoding As New UTF8Encoding()
            Dim sb As New StringBuilder

            ' Generate the hash code.
            Try
                byteHash = Md5.ComputeHash(HashEncoding.GetBytes(sBase))

                ' Convert each byte hash into two hexadecimal digits.
                sb = New StringBuilder(byteHash.Length)
                For i As Integer = 0 To byteHash.Length - 1
                    ' "X2" writes each byte as two uppercase digits with a leading zero, for
                    ' example 10 becomes "0A".
                    sb.Append(byteHash(i).ToString("X2"))
                Next i
                Return sb.ToString()
            Catch ex As Exception
                Return ""
            End Try
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Hashes the file's contents as a stream and returns lowercase hex, so its output differs in
    ''' case from HashString; a missing or unreadable file returns an empty string.
    ''' </summary>
    Public Shared Function MD5HashFile(ByVal sPath As String) As String
        Dim md5provider As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim md5Hash() As Byte = New Byte() {}
        Dim ioStream As IO.Stream
        Try
            ioStream = _
                New IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Read)
            md5Hash = md5provider.ComputeHash(ioStream)
            ioStream.Close()
            ioStream = Nothing
            md5provider = Nothing
            Return BytesToString(md5Hash).ToLower
        Catch ex As Exception
            ' The stream is closed on the failure path as well, so the file handle is not left
            ' open.
            If ioStream IsNot Nothing Then ioStream.Close()
            ioStream = Nothing
            md5provider = Nothing
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Converts each byte to two uppercase hex digits in order, for example {10, 255} gives "0AFF";
    ''' Nothing input ends in the handler with an empty string.
    ''' </summary>
    Public Shared Function BytesToString(ByVal aSource() As Byte) As String
        Try
            Dim sb As New StringBuilder("")
            For i As Integer = 0 To aSource.Length - 1
                sb.Append(aSource(i).ToString("X2"))
            Next
            Return sb.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Opens the chosen hive in the requested view and reports whether the subkey opens; when it
    ''' does not, Close on the Nothing key throws and the handler also returns False, so any failure
    ''' reads as "does not exist".
    ''' </summary>
    Public Shared Function RegKeyExists(ByVal iHive As Integer, ByVal sKeyPath As String, ByVal bIs64 As Boolean) As Boolean
        Try
            Dim bReturn As Boolean = False
            Dim kRoot As Microsoft.Win32.RegistryKey
            Dim kTestKey As Microsoft.Win32.RegistryKey
            kRoot = OpenKeyRoot(bIs64, iHive)
            kTestKey = kRoot.OpenSubKey(sKeyPath)
            bReturn = Not IsNothing(kTestKey)
            kTestKey.Close()
            Return bReturn
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' bIs64 selects the Registry64 or Registry32 view, which matters on 64-bit Windows where the
    ''' 32-bit view is redirected for some keys; the same hive can therefore give different answers.
    ''' </summary>
    Private Shared Function OpenKeyRoot(ByVal bIs64 As Boolean, ByVal ihive As Integer) As RegistryKey
        Try
            Select Case ihive
                Case prREG_CLASS_ROOT
                    If bIs64 Then
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.ClassesRoot, _
                    Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.ClassesRoot, _
                                                        Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_CURRENT_USER
                    If bIs64 Then
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, _
                    Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, _
                                                        Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_LOCAL_MACHINE
                    If bIs64 Then
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, _
                    Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, _
                                                        Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_USERS
                    If bIs64 Then
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.Users, _
                    Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.Users, _
                                                        Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_CURRENT_CONFIG
                    If bIs64 Then
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentConfig, _
                    Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentConfig, _
                                                        Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case Else
                    Throw New System.ApplicationException("Invalid Hive argument.")
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key if it already exists or creates it, including any missing
    ''' parents, so True does not mean the key is new; errors such as denied access are thrown to
    ''' the caller.
    ''' </summary>
    Public Shared Function RegKeyCreate(ByVal iHive As Integer, ByVal sKeyPath As String, ByVal bIs64 As Boolean) As Boolean
        Dim tKey As RegistryKey
        Try
            Dim bReturn As Boolean = False
            Dim kTestKey As Microsoft.Win32.RegistryKey
            tKey = OpenKeyRoot(bIs64, iHive)
            kTestKey = tKey.CreateSubKey(sKeyPath)
            bReturn = Not IsNothing(kTestKey)
            ' The returned subkey is closed at once because only its existence is reported.
            If Not IsNothing(kTestKey) Then kTestKey.Close()
            Return bReturn
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
