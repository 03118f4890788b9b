Imports System.IO
Imports System.Runtime.InteropServices

Module modWebRestrictions

    ' File Extension Patterns
    Private colExtensions As New Collection
    ''' <summary>
    ''' Starts True and is only ever set to True in this module, so AllowExtension skips checking
    ''' only when the list is empty.
    ''' </summary>
    Private mvbExtLoaded As Boolean = True

    ' Website Patterns  
    Private colWebsites As New Collection
    ''' <summary>
    ''' Starts True and is only ever set to True in this module, so AllowWebsite skips checking only
    ''' when the list is empty.
    ''' </summary>
    Private mvbWebLoaded As Boolean = True


    ''' <summary>
    ''' Returns 0 if the file is missing, 1 if the list was replaced, 2 if no valid pattern was
    ''' found (list left as it was), and 3 if reading failed.
    ''' </summary>
    Public Function ImportFilesFromFile(ByVal sFile As String) As Long
        ' Read and import file extensions from a requested file

        If Not My.Computer.FileSystem.FileExists(sFile) Then Return 0

        Try

            ' Reader 
            Dim mIn As StreamReader = My.Computer.FileSystem.OpenTextFileReader(sFile)
            Dim strExcludeList As String = ""
            Dim strWorkingList As String = ""

            Do Until mIn.EndOfStream

                strExcludeList = mIn.ReadLine()

                If Not strExcludeList = "" Then

                    ' Strip wildcard and punctuation so entries like "*.exe" or "(.zip)" reduce to
                    ' the bare extension.
                    strExcludeList = Replace(strExcludeList, ".", "")
                    strExcludeList = Replace(strExcludeList, ";", "")
                    strExcludeList = Replace(strExcludeList, "@", "")
                    strExcludeList = Replace(strExcludeList, "/", "")
                    strExcludeList = Replace(strExcludeList, "\", "")
                    strExcludeList = Replace(strExcludeList, "(", "")
                    strExcludeList = Replace(strExcludeList, ")", "")
                    strExcludeList = Replace(strExcludeList, "*", "")
                    strExcludeList = Replace(strExcludeList, " ", "")

                    ' Commas and tabs become line breaks so one line may hold several entries,
                    ' e.g. "*.exe, .zip" gives "exe" and "zip".
                    strExcludeList = Replace(strExcludeList, ",", vbCrLf)
                    strExcludeList = Replace(strExcludeList, vbTab, vbCrLf)

                    strWorkingList = strWorkingList & strExcludeList & vbCrLf

                End If

            Loop

            mIn.Close()

            ' The trailing vbCrLf and any doubled separators give empty elements here; the length
            ' filter below drops them.
            Dim arrPatterns() As String = Split(strWorkingList, vbCrLf)
            Dim colPatterns As New Collection

            ' Only 2 to 4 characters are kept: "gz" and "tiff" pass, "a" and "jpeg2" are dropped.
            ' Duplicates are not removed.
            For i As Integer = LBound(arrPatterns) To UBound(arrPatterns)

                'only pick up those patterns of 2 to 4 characters
                If arrPatterns(i).Length < 5 And arrPatterns(i).Length > 1 Then
                    colPatterns.Add(arrPatterns(i))
                End If

            Next

            ' The current list is replaced only when at least one pattern survived, so a bad file
            ' never empties it.
            If colPatterns.Count > 0 Then

                ' Commit to the user 
                colExtensions.Clear()

                For i As Integer = 1 To colPatterns.Count
                    colExtensions.Add(colPatterns(i))
                Next i

                colPatterns = Nothing
                Return 1

            Else

                colPatterns = Nothing
                Return 2

            End If

        Catch ex As Exception
            Return 3
        End Try

    End Function

    Public Function ExportFilesToFile(ByVal sFile As String) As Long
        ' Export list of patterns to file

        Try
            ' Append is False, so an existing file is overwritten, one entry per line, in the
            ' format LoadExtensions reads.
            Dim objWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(sFile, False)

            ' Output data to the file 
            For i As Integer = 1 To colExtensions.Count
                objWriter.WriteLine(colExtensions(i).ToString)
            Next

            objWriter.Close()
            Return 1

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' The list is cleared before the file check, so a missing file leaves it empty and returns
    ''' False. Unlike the import, there is no length filter or duplicate check.
    ''' </summary>
    Public Function LoadExtensions(ByVal sFile As String) As Boolean
        ' Populate the colExtensions collection with all patterns stored in named TextFile 
        colExtensions.Clear()

        Dim sTemp As String = ""
        Dim mIn As System.IO.StreamReader

        If Not My.Computer.FileSystem.FileExists(sFile) Then Return False

        mIn = My.Computer.FileSystem.OpenTextFileReader(sFile)

        Do Until mIn.EndOfStream

            ' Read in the next processing pattern 
            sTemp = mIn.ReadLine()

            ' If we have data, Add to the collection 
            If sTemp <> "" Then
                sTemp = Replace(sTemp, ".", "")
                sTemp = Replace(sTemp, "*", "")
                colExtensions.Add(sTemp)
            End If

        Loop

        mIn.Close()
        mIn = Nothing

        mvbExtLoaded = True
        Return True

    End Function

    Public Function LoadDefaultExtension() As Boolean
        ' Add a collection of default patterns to the collection 

        With colExtensions

            .Clear()

            .Add("bat")
            .Add("doc")
            .Add("exe")
            .Add("gz")
            .Add("mdb")
            .Add("msi")
            .Add("pdf")
            .Add("pif")
            .Add("pps")
            .Add("rtf")
            .Add("tar")
            .Add("tif")
            .Add("tiff")
            .Add("vbs")
            .Add("xls")
            .Add("zip")

        End With

        Return True

    End Function

    ''' <summary>
    ''' Removes only the first exact, case-sensitive match and returns 1 whether or not anything was
    ''' removed.
    ''' </summary>
    Public Function RemoveExtension(ByVal sExtenstion As String) As Long
        ' Iterate through the pattern collection, delete the first item matching the extension 

        For i As Integer = 1 To colExtensions.Count
            If colExtensions(i).ToString = sExtenstion Then
                ' Exit For is required: the loop bound was fixed at the old Count, so continuing
                ' after a removal would index past the end.
                colExtensions.Remove(i)
                Exit For
            End If
        Next

        Return 1

    End Function

    Public Function ClearExtensions() As Long
        ' Delete every single entry in collection THESE ARE JUST PATTERNS IN MEMORY not IN FILE 

        colExtensions.Clear()
        Return 1

    End Function

    ''' <summary>
    ''' Returns 0 for an exact, case-sensitive duplicate, else 1. The value is stored as given,
    ''' without stripping dots or wildcards.
    ''' </summary>
    Public Function AddExtension(ByVal sExtension As String) As Long
        ' Add new pattern to the end of the pattern collection 

        For i As Integer = 1 To colExtensions.Count
            If colExtensions(i).ToString = sExtension Then
                Return 0
            End If
        Next

        colExtensions.Add(sExtension)
        Return 1

    End Function

    Public Function RFSFilesCount() As Long
        ' Return the number of patterns in the collection 
        Return colExtensions.Count
    End Function

    ''' <summary>
    ''' An empty list blocks nothing. Otherwise the URL is blocked if it ends in "." plus a listed
    ''' extension, or has one before its query or fragment, case-insensitively: "a.ZIP" and
    ''' "a.zip?x=1" match "*.zip".
    ''' </summary>
    Public Function AllowExtension(ByVal sURL As String) As Boolean
        ' Check if the URL ends with, or has before its query, any of the rejected file extensions 
        If colExtensions.Count = 0 Or mvbExtLoaded = False Then Return True

        Dim iLoop As Integer = 0
        Dim sPattern As String = ""
        Dim bReturn As Boolean = True

        For iLoop = 1 To colExtensions.Count
            sPattern = "*." & colExtensions(iLoop).ToString

            If sURL.ToLower Like sPattern.ToLower Or sURL.ToLower Like sPattern.ToLower & "[?#]*" Then
                bReturn = False
                Exit For
            End If

        Next

        ' Bad URL 
        Return bReturn

    End Function

    ''' <summary>
    ''' Same return codes as ImportFilesFromFile.
    ''' </summary>
    Public Function ImportSitesFromFile(ByVal sFile As String) As Long
        ' Read and import websites from a requested file 

        If Not My.Computer.FileSystem.FileExists(sFile) Then Return 0

        Try

            Dim strExcludeList As String = ""
            Dim strWorkingList As String = ""
            Dim mIn As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(sFile)

            Do Until mIn.EndOfStream

                strExcludeList = mIn.ReadLine()

                If Not strExcludeList = "" Then

                    strExcludeList = Replace(strExcludeList, ",", vbCrLf)
                    strExcludeList = Replace(strExcludeList, vbTab, vbCrLf)

                    strWorkingList = strWorkingList & strExcludeList & vbCrLf

                End If

            Loop

            mIn.Close()

            Dim arrWebsites() As String = Split(strWorkingList, vbCrLf)
            Dim colSites As New Collection
            Dim bSuc As Boolean

            For i As Integer = LBound(arrWebsites) To UBound(arrWebsites)

                If Left(arrWebsites(i), 4) <> "http" Then
                    arrWebsites(i) = "http://" & arrWebsites(i)
                End If

                If Right(arrWebsites(i), 2) <> "/*" Then
                    arrWebsites(i) = arrWebsites(i) & "/*"
                End If

                ' Only entries for which VerifyURL returns True are kept.
                bSuc = VerifyURL(arrWebsites(i))

                If bSuc = True Then
                    colSites.Add(arrWebsites(i))
                End If

            Next

            If colSites.Count > 0 Then
                ' Commit to the user 
                colWebsites.Clear()

                For i As Integer = 1 To colSites.Count
                    colWebsites.Add(colSites(i))
                Next i
                colSites = Nothing
                Return 1

            Else
                colSites = Nothing
                Return 2

            End If

        Catch ex As Exception
            Return 3
        End Try

    End Function

    Public Function ExportSitesToFile(ByVal sFile As String) As Long
        ' Export list of sites to file 
        Try
            Dim objWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(sFile, False)

            ' Output data to the file 
            For i As Integer = 1 To colWebsites.Count
                objWriter.WriteLine(colWebsites(i).ToString)
            Next

            objWriter.Close()
            Return 1

        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function LoadWebsites(ByVal sFile As String) As Boolean
        ' Populate the collection with all patterns stored in named TextFile

        colWebsites.Clear()

        Dim sTemp As String = ""
        Dim mIn As System.IO.StreamReader

        If Not My.Computer.FileSystem.FileExists(sFile) Then Return False

        mIn = My.Computer.FileSystem.OpenTextFileReader(sFile)

        Do Until mIn.EndOfStream

            ' Read in the next processing pattern 
            sTemp = mIn.ReadLine()

            ' If we have data, Add to the collection 
            If sTemp <> "" Then
                colWebsites.Add(sTemp)
            End If

        Loop

        mIn.Close()
        mIn = Nothing

        mvbWebLoaded = True
        Return True

    End Function

    Public Function RemoveWebsite(ByVal sWebsite As String) As Long
        ' Iterate through the pattern collection, delete the first item matching the website  

        For i As Integer = 1 To colWebsites.Count
            If colWebsites(i).ToString = sWebsite Then
                colWebsites.Remove(i)
                Exit For
            End If
        Next

        Return 1

    End Function

    Public Function ClearWebsites() As Long
        ' Delete every single entry in collection THESE ARE JUST PATTERNS IN MEMORY not IN FILE  
        colWebsites.Clear()
        Return 1
    End Function

    Public Function AddWebsite(ByVal sWebsite As String) As Long
        ' Add new pattern to the end of the pattern collection 

        For i As Integer = 1 To colWebsites.Count
            If colWebsites(i).ToString = sWebsite Then
                Return 0
            End If
        Next

        colWebsites.Add(sWebsite)
        Return 1

    End Function

    Public Function RFSURLsCount() As Long
        ' Return the number of patterns in the collection 
        Return colWebsites.Count
    End Function

    Public Function AllowWebsite(ByVal sURL As String) As Boolean
        ' Check if the URL matches any of the allowed website patterns 
        If colWebsites.Count = 0 Or mvbWebLoaded = False Then Return True

        Dim iLoop As Integer = 0
        Dim sPattern As String = ""
        Dim bReturn As Boolean = False

        For iLoop = 1 To colWebsites.Count
            sPattern = colWebsites(iLoop).ToString

            If sURL.ToLower Like sPattern.ToLower Then
                bReturn = True
                Exit For
            End If

        Next

        ' Good URL 
        Return bReturn

    End Function

    Public Function ListRFSFiles(ByRef MyList As ListBox) As Long
        ' Import all the items in the collection to listbox 
        ' ADD items from LBFile to the listbox in the form 

        MyList.Items.Clear()
        ' Sorting is switched off while adding and back on afterwards so the box is sorted once.
        ' Only the display is sorted, not the collection.
        MyList.Sorted = False

        For i As Integer = 1 To colExtensions.Count
            MyList.Items.Add(colExtensions(i).ToString)
        Next

        MyList.Sorted = True
        Return 1

    End Function

    Public Function ListRFSSites(ByRef MyList As ListBox) As Long
        ' Import all the items in the collection to listbox ADD items from LBFile to the listbox in the form 

        MyList.Items.Clear()
        MyList.Sorted = False

        For i As Integer = 1 To colWebsites.Count
            MyList.Items.Add(colWebsites(i).ToString)
        Next

        MyList.Sorted = True
        Return 1

    End Function

End Module
