Imports System.Reflection
''' <summary>
''' Set sFolderAndName once, then read the parts from the read-only properties. Parsing uses sSlash
''' and sPeriod, which default to the system's path separator ("\" on Windows) and ".".
''' </summary>
Public Class Filename
    ' This simple class demonstrates how to get various
    ' parts of a filename and its path.
    Private mName As String
    Private msFolderAndName As String
    Private msFolder As String
    Private msName As String
    Private msNameAndExt As String
    Private msNameNoExt As String
    Private msExt As String
    Private msExtWithPeriod As String
    Private msExtNoPeriod As String
    Private msPeriod As String = "."
    Private msSlash As String = IO.Path.DirectorySeparatorChar

    Sub New()
        Name = "cFilenameParse"
    End Sub

    Property Name() As String
        'Return the name of the class
        'or set its name (only useful if
        'you need to identify different
        'versions of this class with
        'different names).
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    ''' <summary>
    ''' The scans compare one character at a time, so the separator must be a single character.
    ''' Longer values never match.
    ''' </summary>
    Property sSlash() As String
        'Get or set the character used
        'as a backslash (The backslash
        'is used to separate folders).
        Get
            Return msSlash
        End Get
        Set(ByVal Value As String)
            msSlash = Value
        End Set
    End Property
    Property sPeriod() As String
        'Get or set the character used
        'as a period (The period is used
        'to denote the file's extension).
        Get
            Return msPeriod
        End Get
        Set(ByVal Value As String)
            msPeriod = Value
        End Set
    End Property

    WriteOnly Property sFolderAndName() As String
        'Set the folder and filename.
        'If it contains a folder and a
        'filename (not just a folder),
        'parses it into its components.
        Set(ByVal Value As String)
            ' The order matters here. GetFolder reads msFolderAndName, and GetName reads sFolder,
            ' so each step needs the one before it.
            msFolderAndName = Value
            msFolder = GetFolder()
            sName = GetName()
        End Set
    End Property
    ReadOnly Property sNameAndExt() As String
        'Get the filename and extension.
        Get
            Return msNameAndExt
        End Get
    End Property
    ReadOnly Property sNameNoExt() As String
        'Get the filename without the
        'extension or the period.
        Get
            Return msNameNoExt
        End Get
    End Property
    ReadOnly Property sExtNoPeriod() As String
        'Get the extension without the
        'period.
        Get
            Return msExtNoPeriod
        End Get
    End Property
    ReadOnly Property sExtWithPeriod() As String
        'Get the period and extension.
        Get
            Return msExtWithPeriod
        End Get
    End Property
    Property sExt() As String
        'Get or set the file's extension
        'without its period.
        Get
            Return msExt
        End Get
        Set(ByVal Value As String)
            msExt = Value
            msExtNoPeriod = msExt
            If Trim(msExt) <> "" Then
                msExtWithPeriod = sPeriod & msExt
            End If
        End Set
    End Property
    Property sName() As String
        'Get the name and extension, or
        'set the name and extension.
        Get
            Return msName
        End Get
        Set(ByVal Value As String)
            msName = Value
            msNameAndExt = msName
            ' msNameAndExt must be set before this call, because GetNameNoExt reads it through
            ' sNameAndExt.
            msNameNoExt = GetNameNoExt()
            sExt = GetExt()
        End Set
    End Property
    ReadOnly Property sFolder() As String
        'Get the folder.
        Get
            Return msFolder
        End Get
    End Property
    ''' <summary>
    ''' Returns the folder up to and including the last slash, e.g. "C:\Data\report.txt" gives
    ''' "C:\Data\". Returns Nothing for blank input or input with no slash.
    ''' </summary>
    Private Function GetFolder(Optional ByVal vntFolderAndName As Object = Nothing, Optional ByVal vntSlash As Object = Nothing) As String
        Dim ii As Integer
        Dim sSlash As String
        Dim sTemp As String
        If vntFolderAndName IsNot Nothing Then
            'If no folder and name were passed,
            'assume that we've already stored
            'them in the class's module-level
            'msFolderAndName variable.
            msFolderAndName = vntFolderAndName
        End If
        If vntSlash Is Nothing Then
            'If no slash is passed, assume
            'that the existing slash value
            'should be used.
            sSlash = Me.sSlash
        Else
            'If a slash is passed, use it
            'and set the existing slash
            'value to this value.
            sSlash = CStr(vntSlash)
            ' A passed slash replaces the stored one for all later parsing.
            Me.sSlash = sSlash
        End If
        sTemp = Trim(msFolderAndName)
        'Walk backward through string,
        'looking for a backslash.
        'Whatever appears before the
        'backslash is the folder containing
        'the file; whatever appears after
        'the backslash is the file's name.
        If sTemp <> "" Then
            If InStr(sTemp, sSlash) <> 0 Then
                For ii = Len(sTemp) To 1 Step -1
                    If Mid(sTemp, ii, 1) = sSlash Then
                        Return Mid(sTemp, 1, ii)
                    End If
                Next ii
            End If
        End If
    End Function
    Private Function GetName(Optional ByVal vntFolderAndName As Object = Nothing) As String
        Dim sFolder As String
        Dim sTemp As String
        If vntFolderAndName IsNot Nothing Then
            'If no folder and name were passed,
            'assume that we've already stored
            'them in the class's module-level
            'msFolderAndName variable.
            msFolderAndName = vntFolderAndName
        End If
        sTemp = Trim(msFolderAndName)
        'The folder is everything before
        'the last backslash. The name is
        'everything after the last backslash.
        '
        'How you parse a name with no folder
        'depends on need. In this case,
        'assume that it's just all name.
        sFolder = Me.sFolder
        ' With no folder, sFolder is Nothing, so the whole trimmed string is the name. Otherwise
        ' the folder prefix is cut off, e.g. "C:\Data\report.txt" gives "report.txt".
        If InStr(sTemp, sFolder) > 0 Then
            sTemp = Mid(sTemp, Len(sFolder) + 1)
        End If
        Return sTemp
    End Function
    Private Function GetNameNoExt() As String
        Dim iPos As Integer
        'Get just the filename (no folder,
        'extension, or periods).
        '
        'Assumes a name has been placed in the
        'sNameAndExt property.
        'Find the period.
        iPos = InStr(sNameAndExt, sPeriod)
        ' This uses the first period, while GetExt uses the last. So "archive.tar.gz" gives
        ' "archive" here and "gz" as the extension. A leading period, as in ".profile", keeps the
        ' whole name.
        If iPos > 1 Then
            'The name contains a period.
            'Whatever appears before the
            'period is the name.
            'Whatever appears after the
            'period is the extension.
            Return Left(sNameAndExt, iPos - 1)
        Else
            'The name contained no period
            'and therefore no extension.
            Return sNameAndExt
        End If
    End Function
    Function AddBackslash(Optional ByVal vntFolder As Object = Nothing) As String
        ' Empty input stays empty. Otherwise a slash is appended only when missing, e.g. "C:\Data"
        ' gives "C:\Data\".
        Dim sFolder As String
        'Check the passed-in path (if any)
        'and determine whether it could
        'contain a filename.
        If vntFolder Is Nothing Then
            'If no folder was passed,
            'assume that we've already stored
            'them in the class's module-level
            'sFolder variable.
            sFolder = Me.sFolder
        Else
            sFolder = CStr(vntFolder)
        End If
        'See if the folder path has a
        'backslash. If not, add it.
        If sFolder <> "" Then
            If Not HasBackslash(sFolder) Then
                sFolder = sFolder & sSlash
            End If
        End If
        Return sFolder
    End Function
    Function RemoveBackslash(Optional ByVal vntFolder As Object = Nothing) As String
        Dim sFolder As String
        'Check the passed-in path (if any)
        'and determine whether it could
        'contain a filename.
        If vntFolder Is Nothing Then
            'If no folder was passed,
            'assume that we've already stored
            'them in the class's module-level
            'sFolder variable.
            sFolder = Me.sFolder
        Else
            sFolder = CStr(vntFolder)
        End If

        'Remove a trailing backslash, if present.
        If HasBackslash(sFolder) Then
            If Right(sFolder, 1) = sSlash Then
                sFolder = Left(sFolder, Len(sFolder) - 1)
            End If
        End If

        Return sFolder
    End Function
    ''' <summary>
    ''' Returns the text after the last period, e.g. "report.txt" gives "txt". Returns Nothing when
    ''' there is no period, or when the only useful period is first or last, as in ".profile" or
    ''' "name.". The sExt setter then leaves msExtWithPeriod untouched.
    ''' </summary>
    Private Function GetExt() As String
        Dim iPos1 As Integer
        Dim iPos2 As Integer
        Dim iTemp As Integer
        Dim sTemp As String
        Dim sExt As String
        Dim sTemp2 As String
        'Assume no extension.
        sExt = "None"
        'Assume that we already have a name.
        '
        'See if there's a period in the name.
        '
        'Assumes a name has been placed in the
        'sName property (with or without a folder).
        'Method must parse out the extension.
        If InStr(Me.msName, Me.sPeriod) > 0 Then
            'A period was found.
            'Assume period denotes beginning of
            'extension.
            'Added a plus on either end to allow
            'detection of the period even
            'if the user sets it as the first or
            'last character.
            sTemp = "+" & Trim(Me.msName) & "+"
            ' The "+" padding ensures a period in the first or last position still has a character
            ' on each side. Len(sExt) > 1 rejects a trailing period, and Len(sTemp2) > 1 rejects a
            ' leading one.
            iPos2 = Len(sTemp)
            For iPos1 = iPos2 To 1 Step -1
                If Mid(sTemp, iPos1, 1) = sPeriod Then
                    'Period found. Store the
                    'location so we know where
                    'the name ends. Everything
                    'following the period is the
                    'name's extension.
                    iTemp = iPos1
                    sExt = Mid(sTemp, iPos1 + 1)
                    If Len(sExt) > 1 Then
                        sExt = Mid(sExt, 1, Len(sExt) - 1)
                        sTemp2 = Mid(sTemp, 1, iTemp - 1)
                        If Len(sTemp2) > 1 Then
                            sTemp2 = Mid(sTemp, 2, iTemp - 2)
                            Exit For
                        Else
                            GoTo NoExtension
                        End If
                    Else
                        GoTo NoExtension
                    End If
                End If
            Next iPos1
            Return sExt
        End If
NoExtension:
        'No extension was found.
    End Function
    Public Function HasBackslash(Optional ByVal vntFolder As Object = Nothing) As Boolean
        Dim sFolder As String
        'Check the passed-in path (if any)
        'and determine whether it could
        'contain a filename.
        If vntFolder Is Nothing Then
            'If no folder was passed,
            'assume that we've already stored
            'them in the class's module-level
            'sFolder variable.
            sFolder = Me.sFolder
        Else
            sFolder = CStr(vntFolder)
        End If
        'Assume there is no backslash.
        If Len(sFolder) = 0 Then Exit Function
        If Len(sFolder) > 1 Then
            If Right(sFolder, 1) = sSlash Then
                HasBackslash = True
            End If
        End If
    End Function
    Function AppPath() As String
        'Retrieve the path and assembly
        'name of the .EXE that contains
        'this code.
        Dim sName As String
        Dim sFolder As String
        ' Passing the location to GetFolder overwrites msFolderAndName. sFolder, sName and the
        ' extension properties keep their earlier values.
        sName = Assembly.GetExecutingAssembly.Location
        sFolder = Me.GetFolder(sName)
        AppPath = Me.AddBackslash(sFolder)
    End Function
End Class
