''' <summary>
''' Turns a mailto link into an address and a subject and shows them in the mail form.
''' </summary>
Module modMail

    Public Structure MailData
        Dim MailTo As String
        Dim Subject As String
    End Structure

    Public Function SortMailTo(ByVal sURL As String) As MailData
        Dim sResult As String = ""
        Dim nPosSubject As Integer = 0
        Dim aData As MailData

        sResult = sURL

        sResult = Right(sResult, sResult.Length - 7)

        nPosSubject = InStr(1, sResult.ToLower, "?subject=")

        If nPosSubject > 0 Then
            aData.MailTo = Left(sResult, nPosSubject - 1)
            aData.Subject = Right(sResult, Len(sResult) - (nPosSubject + 8))
            aData.Subject = Replace(aData.Subject, "%20", " ")

        Else
            aData.MailTo = sResult
            aData.Subject = ""

        End If

        SortMailTo = aData

    End Function

    Public Function SendThisMail(ByVal sURL As String) As Boolean
        Dim xData As MailData = Nothing
        Dim frm As frmMail = Nothing

        xData = SortMailTo(sURL)

        frm = New frmMail

        frm.TextBox2.ReadOnly = False
        frm.TextBox2.Text = xData.MailTo
        frm.TextBox2.ReadOnly = True

        frm.TextBox3.Text = xData.Subject
        ' A subject supplied by the link is locked; otherwise the user may type one.
        If xData.Subject <> "" Then
            frm.TextBox3.ReadOnly = True
        Else
            frm.TextBox3.ReadOnly = False
        End If

        frm.ShowDialog(frmBrowser)

        frm.Dispose()
        frm = Nothing

        SendThisMail = True

    End Function

End Module
