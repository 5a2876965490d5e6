' Splits a full file path into its folder, file name, base name and extension, and caches each
' part in fields when sFolderAndName is assigned. That assignment drives a chain of steps. The
' folder is found first, then the name is cut from the path using that folder, and setting sName
' derives the base name and the extension, whose setter builds the with-period and no-period
' forms. The read-only properties return the cached parts from the last assignment, so changing
' sSlash or sPeriod affects only later parses. The backslash helpers and AppPath work on the
' cached folder or on a passed value.
Option Strict Off
Option Explicit On 
Imports System.Reflection

Public Class cFilenameParse
    '*****************************************************************
    'Description/Purpose:	Class module to parse a standard PC filename into its
    '                       component parts.
    '*****************************************************************
    Private mName As String = "cFilenameParse"
    '
    Private msFolderAndName As String
    Private msFolder As String              'Folder
    Private msName As String                'Filename
    Private msNameAndExt As String          'Filename and Extension
    Private msNameNoExt As String           'Filename without Extension
    Private msExt As String                 'Extension without Period
    Private msExtWithPeriod As String       'Extension with Period
    Private msExtNoPeriod As String         'Extension
    ''' <summary>
    ''' The separators are kept in fields so every parsing routine reads the same values.
    ''' </summary>
    Private msPeriod As String = "."        'Period
    Private msSlash As String = "\"         'Slash
    '*****************************************************************

    Public Property Name() As String       'Description/Purpose/Use
        Get
            Name = mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    ''' <summary>
    ''' A new separator is not applied to parts already cached; it takes effect on the next
    ''' assignment to sFolderAndName.
    ''' </summary>
    Public Property sSlash() As String
        Get
            sSlash = msSlash
        End Get
        Set(ByVal Value As String)
            msSlash = Value
        End Set
    End Property

    Public Property sPeriod() As String
        Get
            sPeriod = msPeriod
        End Get
        Set(ByVal Value As String)
            msPeriod = Value
        End Set
    End Property

    Public WriteOnly Property sFolderAndName() As String
        Set(ByVal Value As String)
            msFolderAndName = Value         'full file path and name
            ' Order matters here: GetName reads the cached folder, so msFolder must be set before
            ' sName.
            msFolder = GetFolder() 'path
            sName = GetName() 'filename
        End Set
    End Property

    Public ReadOnly Property sNameAndExt() As String
        '*****************************************************************
        'Description/Purpose: Returns just the filename and extension
        '*****************************************************************
        Get
            sNameAndExt = msNameAndExt
        End Get
    End Property

    Public ReadOnly Property sNameNoExt() As String
        Get
            sNameNoExt = msNameNoExt
        End Get
    End Property

    Public ReadOnly Property sExtNoPeriod() As String
        Get
            sExtNoPeriod = msExtNoPeriod
        End Get
    End Property

    Public ReadOnly Property sExtWithPeriod() As String
        Get
            sExtWithPeriod = msExtWithPeriod
        End Get
    End Property

    Public Property sExt() As String
        Get
            sExt = msExt
        End Get
        Set(ByVal Value As String)
            msExt = Value
            msExtNoPeriod = msExt
            ' A blank extension gives an empty with-period form, so "report" never yields
            ' "report.".
            If Trim(msExt) <> "" Then msExtWithPeriod = sPeriod & msExt Else msExtWithPeriod = ""
        End Set
    End Property

    Public Property sName() As String
        Get
            sName = msName
        End Get
        Set(ByVal Value As String)
            msName = Value
            ' msNameAndExt must be filled before GetNameNoExt runs, because it reads sNameAndExt.
            msNameAndExt = msName
            msNameNoExt = GetNameNoExt
            ' GetExt returns Nothing when the name has no period; Trim treats that as empty in the
            ' setter.
            sExt = GetExt()
        End Set
    End Property

    Public ReadOnly Property sFolder() As String
        Get
            sFolder = msFolder
        End Get
    End Property

    Private Function GetFolder(Optional ByVal vntFolderAndName As Object = Nothing, _
        Optional ByVal vntSlash As Object = Nothing) As String
        '*****************************************************************
        'Description/Purpose: Accepts a full folder and filename and returns just
        '                                       the folder
        'Parameters:          vntFolderAndName - full folder path and name to name
        '                           vntSlash - optional slash
        'Notes:
        'Usage:
        '*****************************************************************
        Dim lNum As Integer
        Dim sFolderAndName As String
        Dim sSlash As String
        If Not vntFolderAndName Is Nothing Then msFolderAndName = vntFolderAndName
        ' In this single-line If, the colon statement belongs to the Else branch, so sSlash is
        ' stored only when a slash argument is supplied.
        If vntSlash Is Nothing Then sSlash = Me.sSlash Else sSlash = vntSlash : Me.sSlash = sSlash
        sFolderAndName = Trim(msFolderAndName)
        If sFolderAndName = "" Then Exit Function
        ' With no separator in the path, the result stays Nothing and the folder is treated as
        ' absent.
        If InStr(sFolderAndName, sSlash) = 0 Then Exit Function
        ' The scan runs backward so the last separator marks the folder; "C:\Data\report.txt"
        ' gives "C:\Data\".
        For lNum = Len(sFolderAndName) To 1 Step -1
            If Mid(sFolderAndName, lNum, 1) = sSlash Then
                GetFolder = Mid(sFolderAndName, 1, lNum) 'invcludes slash
                Exit For
            End If
        Next

    End Function


    Private Function GetName(Optional ByVal vntFolderAndName As Object = Nothing) As String
        Dim sFolderAndName As String, sFolder As String, sName As String
        If Not vntFolderAndName Is Nothing Then msFolderAndName = vntFolderAndName
        '
        sFolderAndName = Trim(msFolderAndName)
        sName = sFolderAndName
        sFolder = Me.sFolder
        ' An empty folder makes InStr return 1, so the whole trimmed path is kept as the name;
        ' otherwise the first Len(folder) characters are dropped, leaving "report.txt".
        If InStr(sName, sFolder) > 0 Then sName = Mid(sName, Len(sFolder) + 1)
        GetName = sName
    End Function
    Private Function GetNameNoExt() As String
        Dim lItem As Integer, sName As String, sNameNoExt As String
        lItem = InStr(Me.sNameAndExt, sPeriod)
        sName = Me.sNameAndExt
        ' This uses the first period, so "report.v2.txt" gives "report"; a leading period
        ' (".profile") leaves the whole name unchanged.
        If lItem > 1 Then
            sNameNoExt = Left(sName, lItem - 1)
        Else
            sNameNoExt = sName
        End If
        GetNameNoExt = sNameNoExt
    End Function
    Public Function AddBackslash(Optional ByVal vntFolder As Object = Nothing) As String
        Dim sFolder As String
        ' Passing Nothing (or a String set to Nothing) selects the cached folder; an empty string
        ' is used as given, and AddBackslash returns it unchanged.
        If vntFolder Is Nothing Then sFolder = Me.sFolder Else sFolder = vntFolder
        If sFolder <> "" Then
            If Not HasBackslash(sFolder) Then sFolder = sFolder & sSlash
        End If
        AddBackslash = sFolder
    End Function

    Public Function RemoveBackslash(Optional ByVal vntFolder As Object = Nothing) As String
        Dim sFolder As String
        If vntFolder Is Nothing Then sFolder = Me.sFolder Else sFolder = vntFolder
        ' Only one trailing separator is removed, so "C:\Data\" becomes "C:\Data".
        If HasBackslash(sFolder) Then If Right(sFolder, 1) = sSlash Then sFolder = Left(sFolder, Len(sFolder) - 1)
        RemoveBackslash = sFolder

    End Function

    Private Function GetExt() As String
        Dim lChar As Integer
        Dim lNumChars As Integer
        Dim lPeriodPosition As Integer
        Dim sName As String
        Dim sExt As String
        Dim sWkStr As String
        '
        If InStr(msName, sPeriod) > 0 Then
            ' The name is wrapped in "+" so the text on both sides of the last period can be
            ' measured: "+report.txt+" gives "txt+", and trimming the trailing plus leaves "txt".
            sName = "+" & Trim(msName) & "+"
            lNumChars = Len(sName)
            For lChar = lNumChars To 1 Step -1
                If Mid(sName, lChar, 1) = sPeriod Then
                    lPeriodPosition = lChar
                    sExt = Mid(sName, lChar + 1)
                    ' A trailing period leaves only "+", so "report." has no extension.
                    If Len(sExt) > 1 Then sExt = Mid(sExt, 1, Len(sExt) - 1) Else Exit Function
                    sWkStr = Mid(sName, 1, lChar - 1)
                    ' A period in first place leaves only "+" before it, so ".profile" exits with
                    ' no extension.
                    If Len(sWkStr) > 1 Then sWkStr = Mid(sName, 2, lChar - 2) Else Exit Function
                    Exit For
                End If
            Next
            GetExt = sExt
        Else
            '* there is no extension
        End If

    End Function
    Public Function HasBackslash(Optional ByVal vntFolder As Object = Nothing) As Boolean
        Dim sFolder As String

        If vntFolder Is Nothing Then sFolder = Me.sFolder Else sFolder = vntFolder
        ' An empty folder falls through to False, as does a one-character folder such as "\",
        ' because only folders longer than one character are checked for a trailing separator.
        If Len(sFolder) Then
            If Len(sFolder) > 1 Then
                If Right(sFolder, 1) = sSlash Then HasBackslash = True
            End If
        Else
            'root, no backslash
        End If
    End Function

    Public Function AppPath() As String
        Dim s As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        ' Passing a path makes GetFolder overwrite msFolderAndName but not the cached folder or
        ' name parts.
        Dim sPath As String = GetFolder(s)
        ' If the assembly path contains no separator, sPath is Nothing and AddBackslash falls back
        ' to the cached sFolder.
        sPath = AddBackslash(sPath)
        Return sPath
    End Function

End Class
