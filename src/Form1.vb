''' <summary>
''' Drives an embedded PDF viewer control: the user opens a PDF, places a stamp built from the
''' form's fields, and saves the result. Load fills the stamp icon and colour lists and selects
''' defaults, so the stamp button always has indices to send. The stamp is described by list
''' positions, so the order of items added on load is part of how stamps are chosen.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each item's position is the icon index sent with a stamp, so "Draft" goes as 4;
        ' inserting or reordering entries shifts every later index.
        cbostampicon.Items.Add("Approved")
        cbostampicon.Items.Add("AsIs")
        cbostampicon.Items.Add("Confidential")
        cbostampicon.Items.Add("Departmental")
        cbostampicon.Items.Add("Draft")
        cbostampicon.Items.Add("Experimental")
        cbostampicon.Items.Add("Expired")
        cbostampicon.Items.Add("Final")
        cbostampicon.Items.Add("ForComment")
        cbostampicon.Items.Add("ForPublicRelease")
        cbostampicon.Items.Add("NotApproved")
        cbostampicon.Items.Add("NotForPublicRelease")
        cbostampicon.Items.Add("Sold")
        cbostampicon.Items.Add("TopSecret")
        ' Starting on the first item keeps the icon index from being -1 before the user picks one.
        cbostampicon.SelectedIndex = 0

        cbostampcolor.Items.Add("transparent")
        cbostampcolor.Items.Add("aqua")
        cbostampcolor.Items.Add("black")
        cbostampcolor.Items.Add("blue")
        cbostampcolor.Items.Add("fuchsia")
        cbostampcolor.Items.Add("gray")
        cbostampcolor.Items.Add("green")
        cbostampcolor.Items.Add("lime")
        cbostampcolor.Items.Add("maroon")
        cbostampcolor.Items.Add("navy")
        cbostampcolor.Items.Add("olive")
        cbostampcolor.Items.Add("orange")
        cbostampcolor.Items.Add("purple")
        cbostampcolor.Items.Add("red")
        cbostampcolor.Items.Add("silver")
        cbostampcolor.Items.Add("teal")
        cbostampcolor.Items.Add("white")
        cbostampcolor.Items.Add("yellow")
        ' Index 3 makes "blue" the starting colour.
        cbostampcolor.SelectedIndex = 3

        AxPDFViewer1.PDFClearStamp()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim lresult As Integer
            ' Only the codes -1 and -2 produce a message; any other result, or cancelling the
            ' dialog, shows nothing.
            lresult = AxPDFViewer1.LoadPDFFile(OpenFileDialog1.FileName)

            If lresult = -1 Then
                MessageBox.Show("Load Failed")
            ElseIf lresult = -2 Then
                MessageBox.Show("Password is not correct")
            End If
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' CInt rounds fractions to even, so "12.5" gives 12 and "13.5" gives 14; a box that is empty,
        ' not a number or too large shows why and adds no stamp. The icon and colour lists are passed
        ' by index, not by text.
        Try
            AxPDFViewer1.PDFAddStamp(1, cbostampicon.SelectedIndex, CInt(txtleft.Text), CInt(txttop.Text), _
                    CInt(txtwidth.Text), CInt(txtheight.Text), cbostampcolor.SelectedIndex, txtstamptext.Text)
        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' DefaultExt appends ".pdf" when the user types a name without an extension.
        SaveFileDialog1.Filter = "PDF file (*.pdf)|*.pdf||"
        SaveFileDialog1.DefaultExt = "pdf"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A completion message appears only when the save returns True; a failed save shows
            ' nothing.
            If AxPDFViewer1.SavePDF(SaveFileDialog1.FileName) Then
                MessageBox.Show("Save " & SaveFileDialog1.FileName & " Completed")
            End If
        End If
    End Sub


End Class
