''' <summary>
''' Edits one toolbar button: its text, image file, visibility and auto-size. An empty ButtonImage
''' means the default image that DefaultImage shows.
''' </summary>
Public Class ucButtonSettings

    ''' <summary>
    ''' This is the text that btnDefault puts back; it is set only through DefaultText and is never
    ''' shown until that button is clicked.
    ''' </summary>
    Private sDefaultText As String = ""
    ''' <summary>
    ''' The path is kept even when no such file exists; only the label image depends on the file
    ''' being there.
    ''' </summary>
    Private sTitleImageFile As String = ""

    Public Property ButtonText() As String
        Get
            Return txtText.Text
        End Get
        Set(ByVal value As String)
            txtText.Text = value
        End Set
    End Property

    Public Property ButtonImage() As String
        Get
            ' When the default image is ticked, this returns "" even if txtImage still holds a
            ' path, so a path typed earlier stays in the box without being saved.
            If chkDefaultImage.Checked Then Return ""
            Return txtImage.Text
        End Get
        Set(ByVal value As String)
            txtImage.Text = value
            ' Setting "" ticks the default box, which through chkDefaultImage_CheckedChanged also
            ' disables the path box and Browse, so that "" set here reads back as "".
            chkDefaultImage.Checked = (value = "")
        End Set
    End Property

    Public Property ButtonVisible() As Boolean
        Get
            Return chkVisible.Checked
        End Get
        Set(ByVal value As Boolean)
            chkVisible.Checked = value
        End Set
    End Property

    Public Property ButtonAutoSize() As Boolean
        Get
            Return chkAutoSize.Checked
        End Get
        Set(ByVal value As Boolean)
            chkAutoSize.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' This only enables or disables the check box; ButtonVisible can still be read and set from
    ''' code while it is disabled.
    ''' </summary>
    Public Property AllowVisibleEdit() As Boolean
        Get
            Return chkVisible.Enabled
        End Get
        Set(ByVal value As Boolean)
            chkVisible.Enabled = value
        End Set
    End Property

    Public Property DefaultText() As String
        Get
            Return sDefaultText
        End Get
        Set(ByVal value As String)
            sDefaultText = value
        End Set
    End Property

    Public Property TitleImageFile() As String
        Get
            Return sTitleImageFile
        End Get
        Set(ByVal value As String)
            sTitleImageFile = value
            ' When the file is missing, the label keeps whatever image it had before.
            If My.Computer.FileSystem.FileExists(value) Then lblTitle.Image = Image.FromFile(value)
        End Set
    End Property

    Public Property TitleText() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    ''' <summary>
    ''' This reads the same check box that makes ButtonImage return "".
    ''' </summary>
    Public Property UseDefaultImage() As Boolean
        Get
            Return chkDefaultImage.Checked
        End Get
        Set(ByVal value As Boolean)
            chkDefaultImage.Checked = value
        End Set
    End Property

    Private Sub chkDefaultImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefaultImage.CheckedChanged
        txtImage.Enabled = Not chkDefaultImage.Checked
        btnBrowse.Enabled = Not chkDefaultImage.Checked
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Cancelling the dialog leaves the path box unchanged.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then txtImage.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        ' Restoring the defaults resets only the text and the image choice; visibility and
        ' auto-size keep their current values.
        txtText.Text = sDefaultText
        chkDefaultImage.Checked = True
    End Sub
End Class
