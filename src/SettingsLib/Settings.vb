Imports System
Imports System.IO
Imports System.Security.Cryptography

Namespace SettingsLib
    ''' <summary>
    ''' Keeps settings in one text file, one line per setting in the form name|value, through shared
    ''' methods only. Initialize must run first: it sets the path and the Setup flag, and every
    ''' other public method except ReadAll calls the CheckLibSetup guard. Most methods read the
    ''' whole file into a list, change that list and then rewrite the file. The Encrypted variants
    ''' pass both name and value through the shared Encryption instance and then match on the
    ''' encrypted name.
    ''' </summary>
    Public Class Settings

        'Global variables
#Region "Properties"

        ''' <summary>
        ''' Raised by Initialize on every call, even when the new path equals the old one, with the
        ''' previous path and the new one as arguments.
        ''' </summary>
        Public Shared Event FilePath_Changed(OldPath As String, NewPath As String)

        'Internal use only
        Friend Shared SaveLoc As String = ""
        ''' <summary>
        ''' Set to True by Initialize, and CheckLibSetup throws while it is False. Nothing resets it
        ''' afterwards, so a later Initialize call only switches the file path.
        ''' </summary>
        Friend Shared Setup As Boolean = False

        'Triple DES Settings
        Friend Shared TDES_key As Byte() = New Byte(23) {}
        Friend Shared TDES_iv As Byte() = New Byte(7) {}

        'DES Settings
        Friend Shared DES_key As Byte() = New Byte(7) {}
        Friend Shared DES_iv As Byte() = New Byte(7) {}

        'Rijndael Settings
        Friend Shared Rijndael_key As String = "YOUR_RIJNDAEL_KEY"
        ''' <summary>
        ''' Shared field initializers run in declaration order, so the key fields above must stay
        ''' declared before this line. Otherwise they would still be Nothing when the cEncryption
        ''' constructor receives them. The instance is built once, when the class is first used.
        ''' </summary>
        Friend Shared Encryption As New cEncryption(TDES_key, TDES_iv, DES_key, DES_iv, Rijndael_key)

#End Region

        'Properties
#Region "Properties"

        Public Shared ReadOnly Property FilePath() As String
            Get
                ' Returns the path exactly as last passed to Initialize.
                Return SaveLoc
            End Get
        End Property

        Public Shared ReadOnly Property FileName() As String
            Get
                ' Returns only the last segment of the path, so settings/app.cfg gives app.cfg.
                Return System.IO.Path.GetFileName(SaveLoc)
            End Get
        End Property

#End Region

        'Functions
#Region "Functions"

        ''' <summary>
        ''' Points the library at a settings file and creates the file if it is missing, leaving any
        ''' existing file and its settings untouched. The function always returns True. A failure in
        ''' File.Create propagates without being wrapped, unlike the other methods.
        ''' </summary>
        Public Shared Function Initialize(SettingFileLoc As String) As Boolean
            ' The old path is captured before the overwrite so the event can report both values.
            Dim PrevFilePath As String = SaveLoc


            SaveLoc = SettingFileLoc
            ' SaveLoc is assigned before the event is raised, so handlers that read FilePath
            ' already see the new path. Setup still holds its previous value at this point.
            RaiseEvent FilePath_Changed(PrevFilePath, SaveLoc)

            If (Not (File.Exists(SettingFileLoc))) Then
                ' File.Create returns an open FileStream. Closing it at once releases the handle,
                ' so later StreamReader and StreamWriter opens on the same path do not hit a
                ' sharing conflict.
                File.Create(SettingFileLoc).Close()
            End If

            ' Setup is set only after the file exists. If creating the file throws, Setup keeps
            ' its previous value even though SaveLoc has already changed.
            Setup = True
            Return True
        End Function

        ''' <summary>
        ''' Appends a line without checking for an existing entry, so writing the same name twice
        ''' leaves two lines; Read, Edit and Delete then act only on the first of them. A name must
        ''' not contain "|", because lookups split at the first separator: "a|b" stored as a name
        ''' would later be found under "a". A value may contain "|", since Read returns everything
        ''' after the first separator.
        ''' </summary>
        Public Shared Function Write(SettingName As String, SettingValue As String) As Boolean
            CheckLibSetup()

            Try
                ' Passing True opens the file in append mode. StreamWriter creates the file again
                ' if it has been removed since Initialize.
                Using FStream2 As New StreamWriter(SaveLoc, True)
                    FStream2.WriteLine(SettingName & "|" & SettingValue)
                    FStream2.Flush()
                    FStream2.Close()
                End Using

                Return True
            Catch ex As Exception
                ' Every method wraps failures in a plain Exception with the same message and the
                ' original exception as InnerException. Callers that need a specific IO exception
                ' type must inspect InnerException.
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Writes the whole list through a single open writer, in list order. An empty list opens
        ''' the file but adds nothing.
        ''' </summary>
        Public Shared Function Write(SettingList As List(Of SettingObject)) As Boolean
            CheckLibSetup()

            Try
                Using FStream2 As New StreamWriter(SaveLoc, True)

                    For Each Setting As SettingObject In SettingList
                        FStream2.WriteLine(Setting.Name & "|" & Setting.Value)
                    Next

                    FStream2.Flush()
                    FStream2.Close()
                End Using

                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, taking the line from Setting.Name and
        ''' Setting.Value.
        ''' </summary>
        Public Shared Function Write(Setting As SettingObject) As Boolean
            CheckLibSetup()

            Try
                Using FStream2 As New StreamWriter(SaveLoc, True)
                    FStream2.WriteLine(Setting.Name & "|" & Setting.Value)
                    FStream2.Flush()
                    FStream2.Close()
                End Using

                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Replaces the first line whose name field equals SettingName and appends the new line at
        ''' the end, so an edited setting moves to the last position. If no line matches, the file
        ''' is rewritten unchanged and True is still returned, so Edit never creates a missing
        ''' setting.
        ''' </summary>
        Public Shared Function Edit(SettingName As String, SettingValue As String) As Boolean
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    ' Peek returns -1 at the end of the stream, so this loop collects every line.
                    ' An empty file yields an empty list.
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    ' Split(...)(0) is the text before the first "|", or the whole line when there
                    ' is no separator. For example, "Theme|Dark" gives "Theme".
                    If (Line.Split(Convert.ToChar("|"))(0) = SettingName) Then
                        ' Remove deletes the first element equal to Line, which is this line,
                        ' because any earlier identical line would have matched first. Changing
                        ' the list invalidates the running enumerator, so the Exit For is
                        ' required: one more iteration would throw InvalidOperationException.
                        Lines.Remove(Line)
                        Lines.Add(SettingName & "|" & SettingValue)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, matching on Setting.Name and writing
        ''' Setting.Value.
        ''' </summary>
        Public Shared Function Edit(Setting As SettingObject) As Boolean
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting.Name) Then
                        Lines.Remove(Line)
                        Lines.Add(Setting.Name & "|" & Setting.Value)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Encrypts both the name and the value, then edits like Edit. The match compares the
        ''' freshly encrypted name with the stored first field. It therefore finds only entries
        ''' written encrypted with the same type, and it relies on Encrypt returning the same text
        ''' for the same input on every call.
        ''' </summary>
        Public Shared Function EditEncrypted(SettingName As String, SettingValue As String, EncryptionType As cEncryption.Type) As Boolean
            Dim Setting_New As String
            Dim Setting_NewValue As String

            CheckLibSetup()

            ' This Select runs before the Try block, so an unsupported type, or any exception
            ' thrown by Encrypt, propagates unwrapped.
            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.TripleDES)
                    Setting_NewValue = Encryption.Encrypt(SettingValue, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.DES)
                    Setting_NewValue = Encryption.Encrypt(SettingValue, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.Rijndael)
                    Setting_NewValue = Encryption.Encrypt(SettingValue, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    ' Both sides of the comparison are ciphertext, so plain-text entries never
                    ' match here.
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting_New) Then
                        Lines.Remove(Line)
                        Lines.Add(Setting_New & "|" & Setting_NewValue)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, encrypting Setting.Name and Setting.Value.
        ''' </summary>
        Public Shared Function EditEncrypted(Setting As SettingObject, EncryptionType As cEncryption.Type) As Boolean
            Dim Setting_New As String
            Dim Setting_NewValue As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.TripleDES)
                    Setting_NewValue = Encryption.Encrypt(Setting.Value, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.DES)
                    Setting_NewValue = Encryption.Encrypt(Setting.Value, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.Rijndael)
                    Setting_NewValue = Encryption.Encrypt(Setting.Value, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting_New) Then
                        Lines.Remove(Line)
                        Lines.Add(Setting_New & "|" & Setting_NewValue)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Removes only the first line whose name field matches, so any duplicates of that name
        ''' stay in the file. A missing name leaves the file rewritten unchanged, and the method
        ''' still returns True.
        ''' </summary>
        Public Shared Function Delete(SettingName As String) As Boolean
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = SettingName) Then
                        ' Exit For is needed because Remove invalidates the enumerator of Lines.
                        Lines.Remove(Line)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, matching on Setting.Name.
        ''' </summary>
        Public Shared Function Delete(Setting As SettingObject) As Boolean
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting.Name) Then
                        Lines.Remove(Line)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' For each listed setting, removes the first remaining line with that name. Listing the
        ''' same name twice therefore removes two lines with that name. Listed names that are absent
        ''' from the file are skipped.
        ''' </summary>
        Public Shared Function Delete(SettingList As List(Of SettingObject)) As Boolean
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Setting_i As SettingObject In SettingList
                    ' The inner loop starts a fresh enumeration of Lines for each setting, so a
                    ' removal in an earlier round does not disturb it. Exit For leaves right after
                    ' a removal, before the stale enumerator could advance.
                    For Each Line As String In Lines
                        If (Line.Split(Convert.ToChar("|"))(0) = Setting_i.Name) Then
                            Lines.Remove(Line)
                            Exit For
                        End If
                    Next
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Checks for the name without reading the value. Nothing for an enum parameter is the
        ''' enum's zero value, so omitting EncryptionType and passing a member whose value is zero
        ''' are handled identically here.
        ''' </summary>
        Public Shared Function Exists(SettingName As String, Optional EncryptionType As cEncryption.Type = Nothing) As Boolean
            CheckLibSetup()

            Dim SettingName_ As String = Nothing

            If (EncryptionType = Nothing) Then
                SettingName_ = SettingName
            ElseIf (EncryptionType = cEncryption.Type.DES) Then
                SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.DES)
            ElseIf (EncryptionType = cEncryption.Type.Rijndael) Then
                SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.Rijndael)
            ElseIf (EncryptionType = cEncryption.Type.TripleDES) Then
                SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.TripleDES)
            End If

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        ' Appending the separator makes this an exact-name test, the same as the
                        ' Split comparison used elsewhere: "Color" matches "Color|red" but not
                        ' "ColorMode|x". The scan stops at the first hit without reading the rest
                        ' of the file.
                        If (FStream.ReadLine.StartsWith(SettingName_ & "|")) Then
                            FStream.Close()
                            ' Returning from inside the Using block still disposes the reader.
                            Return True
                        End If
                    End While
                End Using
                ' Reached only after every line has failed the test, including when the file is
                ' empty.
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Unlike the string overload, this one requires the type argument; passing Nothing checks
        ''' the plain name.
        ''' </summary>
        Public Shared Function Exists(Setting As SettingObject, EncryptionType As cEncryption.Type) As Boolean
            CheckLibSetup()

            Dim SettingName_ As String = Nothing

            If (EncryptionType = Nothing) Then
                SettingName_ = Setting.Name
            ElseIf (EncryptionType = cEncryption.Type.DES) Then
                SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.DES)
            ElseIf (EncryptionType = cEncryption.Type.Rijndael) Then
                SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.Rijndael)
            ElseIf (EncryptionType = cEncryption.Type.TripleDES) Then
                SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.TripleDES)
            End If

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        If (FStream.ReadLine.StartsWith(SettingName_ & "|")) Then
                            FStream.Close()
                            Return True
                        End If
                    End While
                End Using
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the value as a String when the name is found, and otherwise Boolean False boxed
        ''' as Object. Callers must test TypeOf result Is String to tell a missing setting from one
        ''' whose stored text merely converts to False.
        ''' </summary>
        Public Shared Function Read(SettingName As String) As Object
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = SettingName) Then
                        ' Takes everything after the first separator, so "Theme|Dark|Blue" returns
                        ' "Dark|Blue". The first matching line wins.
                        Return Line.Substring(Line.IndexOf(Convert.ToChar("|")) + 1)
                    End If
                Next
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, matching on Setting.Name.
        ''' </summary>
        Public Shared Function Read(Setting As SettingObject) As Object
            CheckLibSetup()

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting.Name) Then
                        Return Line.Substring(Line.IndexOf(Convert.ToChar("|")) + 1)
                    End If
                Next
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Assigns the stored value to Value for each listed setting that appears in the file.
        ''' Listed settings that are absent keep their current Value. The function always returns
        ''' False.
        ''' </summary>
        Public Shared Function Read(ByRef SettingList As List(Of SettingObject)) As Object
            CheckLibSetup()

            Try
                Dim UpdatedList As New List(Of SettingObject)
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                For Each Setting As SettingObject In SettingList
                    ' There is no Exit For here, so when a name appears on several lines the last
                    ' one wins, unlike Read, which returns the first.
                    For Each Line As String In Lines
                        If (Line.Split(Convert.ToChar("|"))(0) = Setting.Name) Then
                            Dim NewSetting As String = Line.Substring(Line.IndexOf(Convert.ToChar("|")) + 1)
                            Setting.Value = NewSetting
                        End If
                    Next
                Next
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' ReadAll does not call CheckLibSetup, so it depends on SaveLoc already naming a readable
        ''' file. It returns one SettingObject per line in file order, duplicates included.
        ''' </summary>
        Public Shared Function ReadAll() As List(Of SettingObject)
            Try
                Dim FullList As New List(Of SettingObject)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Dim Line As String = FStream.ReadLine
                        ' "Theme|Dark" becomes name "Theme" and value "Dark". A line without a
                        ' separator gives the whole line as both name and value, because IndexOf
                        ' returns -1 and Substring(0) keeps everything.
                        Dim NewSetting As New SettingObject(Line.Split(Convert.ToChar("|"))(0), Line.Substring(Line.IndexOf(Convert.ToChar("|")) + 1))
                        FullList.Add(NewSetting)
                    End While
                    FStream.Close()
                End Using

                Return FullList
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Encrypts the name with the chosen type, then removes the first line whose stored name
        ''' equals that ciphertext, exactly as Delete does.
        ''' </summary>
        Public Shared Function DeleteEncrypted(SettingName As String, EncryptionType As cEncryption.Type) As Boolean
            Dim Setting_New As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    Setting_New = Encryption.Encrypt(SettingName, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption type specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting_New) Then
                        Lines.Remove(Line)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, encrypting Setting.Name.
        ''' </summary>
        Public Shared Function DeleteEncrypted(Setting As SettingObject, EncryptionType As cEncryption.Type) As Boolean
            Dim Setting_New As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    Setting_New = Encryption.Encrypt(Setting.Name, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption type specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                'Modify settings
                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = Setting_New) Then
                        Lines.Remove(Line)
                        Exit For
                    End If
                Next

                'Write all settings with modifications
                Using FStream2 As New StreamWriter(SaveLoc, False)
                    For Each Line As String In Lines
                        FStream2.WriteLine(Line)
                    Next
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Appends one line holding the encrypted name and the encrypted value joined by "|". Like
        ''' Write, it does no duplicate check, so repeated calls leave several lines and only the
        ''' first is seen by the other Encrypted methods.
        ''' </summary>
        Public Shared Function WriteEncrypted(SettingName As String, SettingValue As String, EncryptionType As cEncryption.Type) As Boolean
            Dim SettingName_ As String
            Dim SettingValue_ As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.TripleDES)
                    SettingValue_ = Encryption.Encrypt(SettingValue, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.DES)
                    SettingValue_ = Encryption.Encrypt(SettingValue, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.Rijndael)
                    SettingValue_ = Encryption.Encrypt(SettingValue, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Using FStream2 As New StreamWriter(SaveLoc, True)
                    FStream2.WriteLine(SettingName_ & "|" & SettingValue_)
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, encrypting Setting.Name and Setting.Value.
        ''' </summary>
        Public Shared Function WriteEncrypted(Setting As SettingObject, EncryptionType As cEncryption.Type) As Boolean
            Dim SettingName_ As String
            Dim SettingValue_ As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.TripleDES)
                    SettingValue_ = Encryption.Encrypt(Setting.Value, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.DES)
                    SettingValue_ = Encryption.Encrypt(Setting.Value, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.Rijndael)
                    SettingValue_ = Encryption.Encrypt(Setting.Value, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Using FStream2 As New StreamWriter(SaveLoc, True)
                    FStream2.WriteLine(SettingName_ & "|" & SettingValue_)
                    FStream2.Flush()
                    FStream2.Close()
                End Using
                Return True
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Encrypts the name, finds the first line whose stored name equals that ciphertext and
        ''' decrypts the stored value with the same type. It returns the plain String, or Boolean
        ''' False when no line matches.
        ''' </summary>
        Public Shared Function ReadEncrypted(SettingName As String, EncryptionType As cEncryption.Type) As Object
            Dim SettingName_ As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    SettingName_ = Encryption.Encrypt(SettingName, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = SettingName_) Then
                        ' Takes element 1 of the split, which is the text between the first and
                        ' second separator, not everything after the first one as Read does. A
                        ' matching line with no separator has no element 1, and the resulting
                        ' IndexOutOfRangeException surfaces wrapped by the Catch below.
                        Dim Line_ As String = Line.Split(Convert.ToChar("|"))(1)
                        Dim Line_New As String

                        Select Case EncryptionType
                            Case cEncryption.Type.TripleDES
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.TripleDES)
                            Case cEncryption.Type.DES
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.DES)
                            Case cEncryption.Type.Rijndael
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.Rijndael)
                            Case Else
                                Throw New Exception("Invalid encryption mode specified.")
                        End Select

                        Return Line_New
                    End If
                Next
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Does the same as the string overload, encrypting Setting.Name for the lookup.
        ''' </summary>
        Public Shared Function ReadEncrypted(Setting As SettingObject, EncryptionType As cEncryption.Type) As Object
            Dim SettingName_ As String

            CheckLibSetup()

            Select Case EncryptionType
                Case cEncryption.Type.TripleDES
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.TripleDES)
                Case cEncryption.Type.DES
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.DES)
                Case cEncryption.Type.Rijndael
                    SettingName_ = Encryption.Encrypt(Setting.Name, cEncryption.Type.Rijndael)
                Case Else
                    Throw New Exception("Invalid encryption mode specified.")
            End Select

            Try
                Dim Lines As New List(Of String)

                'Read all settings
                Using FStream As New StreamReader(SaveLoc)
                    While (Not (FStream.Peek = -1))
                        Lines.Add(FStream.ReadLine)
                    End While
                    FStream.Close()
                End Using

                For Each Line As String In Lines
                    If (Line.Split(Convert.ToChar("|"))(0) = SettingName_) Then
                        Dim Line_ As String = Line.Split(Convert.ToChar("|"))(1)
                        Dim Line_New As String

                        Select Case EncryptionType
                            Case cEncryption.Type.TripleDES
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.TripleDES)
                            Case cEncryption.Type.DES
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.DES)
                            Case cEncryption.Type.Rijndael
                                Line_New = Encryption.Decrypt(Line_, cEncryption.Type.Rijndael)
                            Case Else
                                Throw New Exception("Invalid encryption mode specified.")
                        End Select

                        Return Line_New
                    End If
                Next
                Return False
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Deletes the file and recreates it empty, then returns True. If the file does not exist,
        ''' execution falls out of the If and the function returns the default False, without
        ''' creating a file.
        ''' </summary>
        Public Shared Function DeleteAll() As Boolean
            CheckLibSetup()

            Try
                If (File.Exists(SaveLoc)) Then
                    File.Delete(SaveLoc)
                    ' Close releases the handle opened by File.Create, as in Initialize, so later
                    ' opens do not conflict.
                    File.Create(SaveLoc).Close()
                    Return True
                End If
            Catch ex As Exception
                Throw New Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Guard called at the top of every public method except Initialize and ReadAll. It throws
        ''' instead of returning False, so its Boolean result is only ever True.
        ''' </summary>
        Private Shared Function CheckLibSetup() As Boolean
            If (Setup = True) Then
                Return True
            Else
                Throw New Exception("You must call the Initialize function before calling any other functions.")
            End If
        End Function

        Private Sub Settings_FilePath_Changed() Handles Me.FilePath_Changed
        End Sub

#End Region

    End Class
End Namespace
