' Holds the schedule for each weekday in the module-wide MyWatchDog structure and moves it between
' that structure and an XML file. GetSettings fills MyWatchDog from a file or, if the file is
' absent, from an embedded default document. MakeToday then copies out the entry for the current
' weekday, and saveXMLSettings writes MyWatchDog back under the same element names. Times are
' stored as text and turned into fractional hours by StringToTime. The shutdown kind is the text
' "r" or "s", converted to and from Boolean by CReset and CBoolToString.
Imports System.Xml
Imports System.Windows.Forms
Module modGlobs
    Public MyWatchDog As WatchDogSettings
    Public MyDay As DaySettings
    ''' <summary>
    ''' Seven day entries plus one extra text field; filled only by GetSettings and read by
    ''' MakeToday and saveXMLSettings.
    ''' </summary>
    Structure WatchDogSettings
        Dim Monday As DaySettings
        Dim Tuesday As DaySettings
        Dim Wednesday As DaySettings
        Dim Thursday As DaySettings
        Dim Friday As DaySettings
        Dim Saturday As DaySettings
        Dim Sunday As DaySettings
        Dim Hamachi As String
    End Structure
    ''' <summary>
    ''' One day's schedule: times as "HH:mm" text, shutdown kind as "r" or "s", and nAllowRun as an
    ''' integer read from the C element.
    ''' </summary>
    Structure DaySettings
        Dim sShutDownTime As String
        Dim sStartUpTime As String
        Dim sShutDownType As String
        Dim nAllowRun As Integer
    End Structure
    ''' <summary>
    ''' Only the exact lowercase "r" gives True; "R", "s", empty text or anything else gives False,
    ''' so this is the inverse of CBoolToString.
    ''' </summary>
    Public Function CReset(ByVal sString As String) As Boolean
        Select Case sString
            Case "r"
                Return True
            Case Else
                Return False
        End Select
    End Function
    Public Function CBoolToString(ByVal bReboot As Boolean) As String
        If bReboot = True Then
            Return "r"
        End If
        Return "s"
    End Function
    ''' <summary>
    ''' Reads the first two and last two characters as hours and minutes and returns the time as
    ''' fractional hours. For example, "07:30" gives 7 + 30/60 = 7.5 and "23:59" gives about 23.983.
    ''' </summary>
    Public Function StringToTime(ByVal sTime As String) As Double
        Try
            Dim Hours As Double = 0
            Dim Minutes As Double = 0
            Hours = Left(sTime, 2)
            Minutes = (1 / 60) * Right(sTime, 2)
            StringToTime = (Hours + Minutes)
        Catch ex As Exception
            ' Any conversion failure, such as non-numeric characters, yields 24, which is larger
            ' than every value a valid "HH:mm" time can give.
            Return 24
        End Try
    End Function
    Public Function GetSettings(ByVal sPath As String) As Boolean
        Dim XmlDoc As New XmlDocument
        Try
            ' A missing file falls back to the embedded default XML, so the schedule loads on
            ' first run before anything has been saved.
            If Not My.Computer.FileSystem.FileExists(sPath) Then : XmlDoc.LoadXml(My.Resources.Resource1.PM) : Else : XmlDoc.Load(sPath) : End If
            ' Item returns Nothing for an absent element, so reading InnerText throws and the
            ' method returns False. Fields already assigned before that point keep their new
            ' values.
            MyWatchDog.Monday.sShutDownTime = XmlDoc.DocumentElement.Item("MondayA").InnerText
            MyWatchDog.Monday.sShutDownType = XmlDoc.DocumentElement.Item("MondayB").InnerText
            ' The element text is converted implicitly to Integer; non-numeric text throws and
            ' ends the load with False.
            MyWatchDog.Monday.nAllowRun = XmlDoc.DocumentElement.Item("MondayC").InnerText
            MyWatchDog.Monday.sStartUpTime = XmlDoc.DocumentElement.Item("MondayS").InnerText
            MyWatchDog.Tuesday.sShutDownTime = XmlDoc.DocumentElement.Item("TuesdayA").InnerText
            MyWatchDog.Tuesday.sShutDownType = XmlDoc.DocumentElement.Item("TuesdayB").InnerText
            MyWatchDog.Tuesday.nAllowRun = XmlDoc.DocumentElement.Item("TuesdayC").InnerText
            MyWatchDog.Tuesday.sStartUpTime = XmlDoc.DocumentElement.Item("TuesdayS").InnerText
            MyWatchDog.Wednesday.sShutDownTime = XmlDoc.DocumentElement.Item("WednesdayA").InnerText
            MyWatchDog.Wednesday.sShutDownType = XmlDoc.DocumentElement.Item("WednesdayB").InnerText
            MyWatchDog.Wednesday.nAllowRun = XmlDoc.DocumentElement.Item("WednesdayC").InnerText
            MyWatchDog.Wednesday.sStartUpTime = XmlDoc.DocumentElement.Item("WednesdayS").InnerText
            MyWatchDog.Thursday.sShutDownTime = XmlDoc.DocumentElement.Item("ThursdayA").InnerText
            MyWatchDog.Thursday.sShutDownType = XmlDoc.DocumentElement.Item("ThursdayB").InnerText
            MyWatchDog.Thursday.nAllowRun = XmlDoc.DocumentElement.Item("ThursdayC").InnerText
            MyWatchDog.Thursday.sStartUpTime = XmlDoc.DocumentElement.Item("ThursdayS").InnerText
            MyWatchDog.Friday.sShutDownTime = XmlDoc.DocumentElement.Item("FridayA").InnerText
            MyWatchDog.Friday.sShutDownType = XmlDoc.DocumentElement.Item("FridayB").InnerText
            MyWatchDog.Friday.nAllowRun = XmlDoc.DocumentElement.Item("FridayC").InnerText
            MyWatchDog.Friday.sStartUpTime = XmlDoc.DocumentElement.Item("FridayS").InnerText
            MyWatchDog.Saturday.sShutDownTime = XmlDoc.DocumentElement.Item("SaturdayA").InnerText
            MyWatchDog.Saturday.sShutDownType = XmlDoc.DocumentElement.Item("SaturdayB").InnerText
            MyWatchDog.Saturday.nAllowRun = XmlDoc.DocumentElement.Item("SaturdayC").InnerText
            MyWatchDog.Saturday.sStartUpTime = XmlDoc.DocumentElement.Item("SaturdayS").InnerText
            MyWatchDog.Sunday.sShutDownTime = XmlDoc.DocumentElement.Item("SundayA").InnerText
            MyWatchDog.Sunday.sShutDownType = XmlDoc.DocumentElement.Item("SundayB").InnerText
            MyWatchDog.Sunday.nAllowRun = XmlDoc.DocumentElement.Item("SundayC").InnerText
            MyWatchDog.Sunday.sStartUpTime = XmlDoc.DocumentElement.Item("SundayS").InnerText
            MyWatchDog.Hamachi = XmlDoc.DocumentElement.Item("Hamachi").InnerText
            XmlDoc = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Starts from an all-day default, then overwrites it from MyWatchDog for today's weekday.
    ''' Now.DayOfWeek runs from 0 for Sunday to 6 for Saturday, so the cases below cover every day.
    ''' If GetSettings has not succeeded, the copied strings are Nothing and nAllowRun is 0.
    ''' </summary>
    Public Function MakeToday() As DaySettings
        Dim CTime As DaySettings
        Dim DayNum As Integer = Now.DayOfWeek
        CTime.sStartUpTime = "00:00"
        CTime.sShutDownTime = "23:59"
        CTime.sShutDownType = "s"
        CTime.nAllowRun = 1
        Select Case DayNum
            Case 0
                CTime.nAllowRun = MyWatchDog.Sunday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Sunday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Sunday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Sunday.sShutDownType
            Case 1
                CTime.nAllowRun = MyWatchDog.Monday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Monday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Monday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Monday.sShutDownType
            Case 2
                CTime.nAllowRun = MyWatchDog.Tuesday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Tuesday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Tuesday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Tuesday.sShutDownType
            Case 3
                CTime.nAllowRun = MyWatchDog.Wednesday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Wednesday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Wednesday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Wednesday.sShutDownType
            Case 4
                CTime.nAllowRun = MyWatchDog.Thursday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Thursday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Thursday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Thursday.sShutDownType
            Case 5
                CTime.nAllowRun = MyWatchDog.Friday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Friday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Friday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Friday.sShutDownType
            Case 6
                CTime.nAllowRun = MyWatchDog.Saturday.nAllowRun
                CTime.sStartUpTime = MyWatchDog.Saturday.sStartUpTime
                CTime.sShutDownTime = MyWatchDog.Saturday.sShutDownTime
                CTime.sShutDownType = MyWatchDog.Saturday.sShutDownType
        End Select
        Return CTime
    End Function
    ''' <summary>
    ''' Writes MyWatchDog back using the same element names that GetSettings reads, so a saved file
    ''' loads into the same fields. The day values are inserted as they stand.
    ''' </summary>
    Public Function saveXMLSettings() As Boolean
        Dim sXML As String = ""
        sXML = "<CDpmSV>" & vbCrLf & _
            vbTab & "<Hamachi></Hamachi> " & vbCrLf & _
            vbTab & "<MondayA>" & MyWatchDog.Monday.sShutDownTime & "</MondayA>" & vbCrLf & _
            vbTab & "<MondayB>" & MyWatchDog.Monday.sShutDownType & "</MondayB> " & vbCrLf & _
            vbTab & "<MondayC>" & MyWatchDog.Monday.nAllowRun.ToString & "</MondayC>" & vbCrLf & _
            vbTab & "<MondayS>" & MyWatchDog.Monday.sStartUpTime & "</MondayS>" & vbCrLf & _
            vbTab & "<TuesdayA>" & MyWatchDog.Tuesday.sShutDownTime & "</TuesdayA>" & vbCrLf & _
            vbTab & "<TuesdayB>" & MyWatchDog.Tuesday.sShutDownType & "</TuesdayB>" & vbCrLf & _
            vbTab & "<TuesdayC>" & MyWatchDog.Tuesday.nAllowRun.ToString & "</TuesdayC>" & vbCrLf & _
            vbTab & "<TuesdayS>" & MyWatchDog.Tuesday.sStartUpTime & "</TuesdayS>" & vbCrLf & _
            vbTab & "<WednesdayA>" & MyWatchDog.Wednesday.sShutDownTime & "</WednesdayA>" & vbCrLf & _
            vbTab & "<WednesdayB>" & MyWatchDog.Wednesday.sShutDownType & "</WednesdayB>" & vbCrLf & _
            vbTab & "<WednesdayC>" & MyWatchDog.Wednesday.nAllowRun.ToString & "</WednesdayC>" & vbCrLf & _
            vbTab & "<WednesdayS>" & MyWatchDog.Wednesday.sStartUpTime & "</WednesdayS>" & vbCrLf & _
            vbTab & "<ThursdayA>" & MyWatchDog.Thursday.sShutDownTime & "</ThursdayA>" & vbCrLf & _
            vbTab & "<ThursdayB>" & MyWatchDog.Thursday.sShutDownType & "</ThursdayB>" & vbCrLf & _
            vbTab & "<ThursdayC>" & MyWatchDog.Thursday.nAllowRun.ToString & "</ThursdayC>" & vbCrLf & _
            vbTab & "<ThursdayS>" & MyWatchDog.Thursday.sStartUpTime & "</ThursdayS>" & vbCrLf & _
            vbTab & "<FridayA>" & MyWatchDog.Friday.sShutDownTime & "</FridayA>" & vbCrLf & _
            vbTab & "<FridayB>" & MyWatchDog.Friday.sShutDownType & "</FridayB>" & vbCrLf & _
            vbTab & "<FridayC>" & MyWatchDog.Friday.nAllowRun.ToString & "</FridayC>" & vbCrLf & _
            vbTab & "<FridayS>" & MyWatchDog.Friday.sStartUpTime & "</FridayS>" & vbCrLf & _
            vbTab & "<SaturdayA>" & MyWatchDog.Saturday.sShutDownTime & "</SaturdayA>" & vbCrLf & _
            vbTab & "<SaturdayB>" & MyWatchDog.Saturday.sShutDownType & "</SaturdayB>" & vbCrLf & _
            vbTab & "<SaturdayC>" & MyWatchDog.Saturday.nAllowRun.ToString & "</SaturdayC>" & vbCrLf & _
            vbTab & "<SaturdayS>" & MyWatchDog.Saturday.sStartUpTime & "</SaturdayS>" & vbCrLf & _
            vbTab & "<SundayA>" & MyWatchDog.Sunday.sShutDownTime & "</SundayA>" & vbCrLf & _
            vbTab & "<SundayB>" & MyWatchDog.Sunday.sShutDownType & "</SundayB>" & vbCrLf & _
            vbTab & "<SundayC>" & MyWatchDog.Sunday.nAllowRun.ToString & "</SundayC>" & vbCrLf & _
            vbTab & "<SundayS>" & MyWatchDog.Sunday.sStartUpTime & "</SundayS>" & vbCrLf & _
            "</CDpmSV>"
        ' The path is the parent of the all-users data folder with "PowerManager" removed,
        ' followed by the CDpmSV subfolder and PM.xml; see fGetApplicationDataPath for a worked
        ' example.
        Dim sFilePath As String = fGetApplicationDataPath("PowerManager") & "CDpmSV\PM.xml"
        Try
            Dim objWriter As System.IO.StreamWriter
            ' False overwrites any existing file instead of appending. Any exception while opening
            ' or writing makes the method return False.
            objWriter = My.Computer.FileSystem.OpenTextFileWriter(sFilePath, False)
            objWriter.WriteLine(sXML)
            objWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes the all-users application data folder, cuts it at its last backslash to drop the final
    ''' segment, then deletes every occurrence of sRemove. For example,
    ''' "C:\Data\Vendor\PowerManager\1.0" becomes "C:\Data\Vendor\PowerManager" and then
    ''' "C:\Data\Vendor\". The result therefore ends with a backslash when sRemove was the last
    ''' segment.
    ''' </summary>
    Public Function fGetApplicationDataPath(Optional ByVal sRemove As String = "") As String
        Dim sMe As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
        Dim sPath As String = ""
        Dim nCount As Integer = 0
        ' Scans from the end so the first backslash found is the last one; Left(sMe, nCount) keeps
        ' everything before it, excluding the backslash itself.
        For nCount = sMe.Length - 1 To 0 Step -1
            If sMe.Chars(nCount) = "\" Then
                sPath = Left(sMe, nCount)
                Exit For
            End If
        Next
        ' A path with no backslash is returned whole.
        If sPath = "" Then
            sPath = sMe
        End If
        ' Removes sRemove wherever it appears, not only at the end; an empty sRemove leaves the
        ' path unchanged.
        sPath = Replace(sPath, sRemove, "")
        Return sPath
    End Function
End Module
