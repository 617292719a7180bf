' Stand-in for the ActiveX PDF viewer wrapper AxPDFViewerLib.AxPDFViewer, which can't be had
' here. It draws no pages: it loads, stamps and saves the PDF through the PDFsharp package.
Public Class AxPDFViewer
    Inherits System.Windows.Forms.Control
    Implements System.ComponentModel.ISupportInitialize

    ' The colours in the order of Form1's colour list, which passes them by position.
    Private Shared ReadOnly Colors() As XKnownColor = {XKnownColor.Transparent, XKnownColor.Aqua, XKnownColor.Black, _
        XKnownColor.Blue, XKnownColor.Fuchsia, XKnownColor.Gray, XKnownColor.Green, XKnownColor.Lime, XKnownColor.Maroon, _
        XKnownColor.Navy, XKnownColor.Olive, XKnownColor.Orange, XKnownColor.Purple, XKnownColor.Red, XKnownColor.Silver, _
        XKnownColor.Teal, XKnownColor.White, XKnownColor.Yellow}

    ' The loaded file, and each stamp put on it. PDFsharp saves a document only once, so every
    ' save opens the file anew and puts the stamps on it.
    Private loaded As Byte()
    Private ReadOnly stamps As New List(Of Action(Of PdfDocument))

    ' Kept and not used: the stand-in has no OCX state.
    Public Property OcxState As System.Windows.Forms.AxHost.State

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ' 0 when loaded, -1 when the file can't be read as a PDF, -2 when it needs a password.
    Public Function LoadPDFFile(ByVal fileName As String) As Integer
        Try
            Dim data As Byte() = File.ReadAllBytes(fileName)
            Dim opened As PdfDocument = PdfReader.Open(New MemoryStream(data), PdfDocumentOpenMode.Modify, _
                Sub(args As PdfPasswordProviderArgs) args.Abort = True)
            If opened Is Nothing Then Return -2
            loaded = data
            stamps.Clear()
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ' Left, top, width and height are points from the page's top-left corner; icon and color are
    ' positions in Form1's lists.
    Public Sub PDFAddStamp(ByVal page As Integer, ByVal icon As Integer, ByVal left As Integer, ByVal top As Integer, _
            ByVal width As Integer, ByVal height As Integer, ByVal color As Integer, ByVal text As String)
        stamps.Add( _
            Sub(document As PdfDocument)
                Dim target As PdfPage = document.Pages(page - 1)
                Dim pageHeight As Double = target.Height.Point
                Dim stamp As New PdfRubberStampAnnotation(document)
                stamp.Icon = CType(icon + 1, PdfRubberStampAnnotationIcon)
                stamp.Rectangle = New PdfRectangle(New XPoint(left, pageHeight - top - height), New XPoint(left + width, pageHeight - top))
                ' PDFsharp gives a new stamp a colour of its own; transparent leaves the stamp with none.
                If Colors(color) = XKnownColor.Transparent Then
                    stamp.Elements.Remove("/C")
                Else
                    stamp.Color = XColor.FromKnownColor(Colors(color))
                End If
                stamp.Contents = text
                target.Annotations.Add(stamp)
            End Sub)
    End Sub

    Public Sub PDFClearStamp()
        stamps.Clear()
    End Sub

    Public Function SavePDF(ByVal fileName As String) As Boolean
        If loaded Is Nothing Then Return False
        Try
            Dim document As PdfDocument = PdfReader.Open(New MemoryStream(loaded), PdfDocumentOpenMode.Modify)
            For Each stamp As Action(Of PdfDocument) In stamps
                stamp(document)
            Next
            document.Save(fileName)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
