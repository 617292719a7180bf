' Each test runs a job through Form1 as a user does: it shows the form, fills its boxes, clicks its
' buttons and answers the file dialogs and message boxes, which Mono shows as forms.
Public Class Form1Tests

    ''' <summary>
    ''' Each test gets its own random folder under the temp path, because xUnit makes a new instance
    ''' of the class for every test, so files such as plain.pdf never clash between tests.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Builds a one-page PDF of 600 by 800 points. The 800-point height fixes the stamp rectangles
    ''' the tests expect, since stamps are placed from the page's bottom edge. With a user password,
    ''' the file can't be opened unless a password is supplied.
    ''' </summary>
    Private Function MakePdf(ByVal name As String, Optional ByVal userPassword As String = Nothing) As String
        Dim document As New PdfDocument()
        Dim page As PdfPage = document.AddPage()
        page.Width = PdfSharp.Drawing.XUnit.FromPoint(600)
        page.Height = PdfSharp.Drawing.XUnit.FromPoint(800)
        If userPassword IsNot Nothing Then document.SecuritySettings.UserPassword = userPassword
        Dim file As String = Path.Combine(folder, name)
        document.Save(file)
        Return file
    End Function

    ''' <summary>
    ''' Show raises the form's Load event before returning, so the lists and controls are ready when
    ''' a test reads them.
    ''' </summary>
    Private Shared Function ShowForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ' Clicks the button; a file dialog it shows gets the file typed into its file-name box and its
    ' Open or Save button pressed, and each message box is read and closed. Returns the messages.
    Private Shared Function ClickAnswering(ByVal form As Form1, ByVal button As String, ByVal file As String) As List(Of String)
        ' A WinForms timer ticks on the UI thread. While the click below sits inside a modal
        ' dialog, that dialog's message loop keeps the ticks firing, so the dialog can be
        ' answered.
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, _
            Sub()
                ' The open forms are copied to a list first, because closing a form inside the
                ' loop changes Application.OpenForms.
                For Each shown As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    ' A form with a private msgbox_text field is taken to be a message box.
                    Dim text As FieldInfo = shown.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        messages.Add(CStr(text.GetValue(shown)))
                        shown.Close()
                    ElseIf shown IsNot form Then
                        FileNameBox(shown).Text = file
                        shown.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        CType(form.Controls(button), Button).PerformClick()
        ' The timer is disposed only after PerformClick has returned, which happens once every
        ' modal dialog the click opened has closed.
        timer.Dispose()
        Return messages
    End Function

    ''' <summary>
    ''' This is a depth-first search for the first editable (DropDown) combo box, which is the
    ''' dialog's file-name box. It searches inside other controls and non-editable combo boxes, and
    ''' returns Nothing if none is found.
    ''' </summary>
    Private Shared Function FileNameBox(ByVal parent As Control) As ComboBox
        For Each child As Control In parent.Controls
            Dim box As ComboBox = TryCast(child, ComboBox)
            If box Is Nothing OrElse box.DropDownStyle <> ComboBoxStyle.DropDown Then box = FileNameBox(child)
            If box IsNot Nothing Then Return box
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the stamp boxes by control name and clicks Button2 with no file, because adding a
    ''' stamp opens no file dialog. It returns any messages, such as a rejected-number warning.
    ''' </summary>
    Private Shared Function AddStamp(ByVal form As Form1, ByVal icon As String, ByVal color As String, ByVal left As String, _
            ByVal top As String, ByVal width As String, ByVal height As String, ByVal text As String) As List(Of String)
        CType(form.Controls("cbostampicon"), ComboBox).SelectedItem = icon
        CType(form.Controls("cbostampcolor"), ComboBox).SelectedItem = color
        form.Controls("txtleft").Text = left
        form.Controls("txttop").Text = top
        form.Controls("txtwidth").Text = width
        form.Controls("txtheight").Text = height
        form.Controls("txtstamptext").Text = text
        Return ClickAnswering(form, "Button2", Nothing)
    End Function

    <Fact>
    Public Sub StartFillsTheIconAndColorLists()
        Using form As Form1 = ShowForm()
            Dim icons As ComboBox = CType(form.Controls("cbostampicon"), ComboBox)
            Dim colors As ComboBox = CType(form.Controls("cbostampcolor"), ComboBox)
            ' There are 18 colours, one for each entry of the viewer's Colors array. The viewer
            ' adds one to the icon position before casting it to a PdfRubberStampAnnotationIcon.
            Assert.Equal(14, icons.Items.Count)
            Assert.Equal("Approved", icons.SelectedItem)
            Assert.Equal(18, colors.Items.Count)
            Assert.Equal("blue", colors.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub LoadPdfLoadsAPdfWithNoMessage()
        Using form As Form1 = ShowForm()
            Assert.Empty(ClickAnswering(form, "Button1", MakePdf("plain.pdf")))
        End Using
    End Sub

    <Fact>
    Public Sub LoadPdfReportsAFileThatIsNotAPdfAndAPasswordItLacks()
        Dim notPdf As String = Path.Combine(folder, "notes.pdf")
        File.WriteAllText(notPdf, "not a PDF")
        Using form As Form1 = ShowForm()
            ' A text file named .pdf fails to parse and gives Load Failed. The locked file has its
            ' password prompt aborted instead.
            Assert.Equal({"Load Failed"}, ClickAnswering(form, "Button1", notPdf))
            Assert.Equal({"Password is not correct"}, ClickAnswering(form, "Button1", MakePdf("locked.pdf", "secret")))
        End Using
    End Sub

    <Fact>
    Public Sub AddStampPutsEachStampOnTheFirstPage()
        Dim saved As String = Path.Combine(folder, "stamped.pdf")
        Using form As Form1 = ShowForm()
            ClickAnswering(form, "Button1", MakePdf("plain.pdf"))
            AddStamp(form, "AsIs", "transparent", "10", "20", "30", "40", "as is")
            AddStamp(form, "TopSecret", "orange", "100", "50", "200", "150", "secret")
            ' A top of abc gives one message quoting the value and adds no stamp. A width too
            ' large for an Integer does the same, so only two stamps are saved.
            Assert.Contains("""abc""", Assert.Single(AddStamp(form, "Draft", "red", "10", "abc", "30", "40", "none")))
            Assert.Single(AddStamp(form, "Draft", "red", "10", "20", "99999999999", "40", "none"))
            ClickAnswering(form, "Button3", saved)
        End Using
        Dim stamps As PdfAnnotations = PdfReader.Open(saved, PdfDocumentOpenMode.Import).Pages(0).Annotations
        Assert.Equal(2, stamps.Count)
        Assert.Equal({"/Stamp", "/Stamp"}, stamps.Cast(Of PdfAnnotation).Select(Function(s) s.Elements.GetName("/Subtype")))
        Assert.Equal("/AsIs", stamps(0).Elements.GetName("/Name"))
        Assert.Equal("/TopSecret", stamps(1).Elements.GetName("/Name"))
        ' Transparent removes the /C entry, so the stamp has no colour.
        Assert.False(stamps(0).Elements.ContainsKey("/C"))
        Dim color As PdfArray = stamps(1).Elements.GetArray("/C")
        ' Orange is 255, 165, 0, which scaled to the 0 to 1 range and rounded gives 1, 0.647, 0.
        Assert.Equal({1.0, 0.647, 0.0}, Enumerable.Range(0, 3).Select(Function(i) Math.Round(color.Elements.GetReal(i), 3)))
        ' The y values count up from the bottom. Top 20 with height 40 gives 800-20-40 = 740 up to
        ' 780, and the second stamp gives 800-50-150 = 600 up to 750.
        Assert.Equal(New PdfRectangle(New XPoint(10, 740), New XPoint(40, 780)), stamps(0).Rectangle)
        Assert.Equal(New PdfRectangle(New XPoint(100, 600), New XPoint(300, 750)), stamps(1).Rectangle)
        Assert.Equal("as is", stamps(0).Contents)
        Assert.Equal("secret", stamps(1).Contents)
    End Sub

    <Fact>
    Public Sub SavePdfWritesTheLoadedPdfAgainAfterEachStampAndShowsNothingWhenItFails()
        Dim saved As String = Path.Combine(folder, "saved.pdf")
        Dim savedAgain As String = Path.Combine(folder, "saved-again.pdf")
        Using form As Form1 = ShowForm()
            ' With nothing loaded, SavePDF returns False, so there is no message and no file.
            Assert.Empty(ClickAnswering(form, "Button3", saved))
            Assert.False(File.Exists(saved))
            ClickAnswering(form, "Button1", MakePdf("plain.pdf"))
            Assert.Equal({"Save " & saved & " Completed"}, ClickAnswering(form, "Button3", saved))
            AddStamp(form, "Draft", "red", "10", "10", "50", "50", "draft")
            Assert.Equal({"Save " & savedAgain & " Completed"}, ClickAnswering(form, "Button3", savedAgain))
        End Using
        ' Each save reopens the loaded bytes and applies the current stamp list, so the first save
        ' has no stamps and the second has one.
        Assert.Equal(0, PdfReader.Open(saved, PdfDocumentOpenMode.Import).Pages(0).Annotations.Count)
        Assert.Equal(1, PdfReader.Open(savedAgain, PdfDocumentOpenMode.Import).Pages(0).Annotations.Count)
    End Sub

End Class
