<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxPDFViewer1 = New AxPDFViewerLib.AxPDFViewer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbostampicon = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtleft = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txttop = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtwidth = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtheight = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbostampcolor = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtstamptext = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.AxPDFViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxPDFViewer1
        '
        Me.AxPDFViewer1.Enabled = True
        Me.AxPDFViewer1.Location = New System.Drawing.Point(7, 11)
        Me.AxPDFViewer1.Margin = New System.Windows.Forms.Padding(2)
        Me.AxPDFViewer1.Name = "AxPDFViewer1"
        Me.AxPDFViewer1.OcxState = CType(resources.GetObject("AxPDFViewer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxPDFViewer1.Size = New System.Drawing.Size(698, 480)
        Me.AxPDFViewer1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 598)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 29)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Load PDF"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(109, 558)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stamp Icon"
        '
        'cbostampicon
        '
        Me.cbostampicon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbostampicon.FormattingEnabled = True
        Me.cbostampicon.Location = New System.Drawing.Point(111, 572)
        Me.cbostampicon.Margin = New System.Windows.Forms.Padding(2)
        Me.cbostampicon.Name = "cbostampicon"
        Me.cbostampicon.Size = New System.Drawing.Size(126, 21)
        Me.cbostampicon.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(255, 572)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Left"
        '
        'txtleft
        '
        Me.txtleft.Location = New System.Drawing.Point(287, 571)
        Me.txtleft.Margin = New System.Windows.Forms.Padding(2)
        Me.txtleft.Name = "txtleft"
        Me.txtleft.Size = New System.Drawing.Size(40, 20)
        Me.txtleft.TabIndex = 5
        Me.txtleft.Text = "100"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(337, 573)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Top"
        '
        'txttop
        '
        Me.txttop.Location = New System.Drawing.Point(363, 571)
        Me.txttop.Margin = New System.Windows.Forms.Padding(2)
        Me.txttop.Name = "txttop"
        Me.txttop.Size = New System.Drawing.Size(40, 20)
        Me.txttop.TabIndex = 7
        Me.txttop.Text = "100"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(411, 572)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Width"
        '
        'txtwidth
        '
        Me.txtwidth.Location = New System.Drawing.Point(449, 571)
        Me.txtwidth.Margin = New System.Windows.Forms.Padding(2)
        Me.txtwidth.Name = "txtwidth"
        Me.txtwidth.Size = New System.Drawing.Size(40, 20)
        Me.txtwidth.TabIndex = 9
        Me.txtwidth.Text = "400"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(489, 571)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Height"
        '
        'txtheight
        '
        Me.txtheight.Location = New System.Drawing.Point(533, 571)
        Me.txtheight.Margin = New System.Windows.Forms.Padding(2)
        Me.txtheight.Name = "txtheight"
        Me.txtheight.Size = New System.Drawing.Size(40, 20)
        Me.txtheight.TabIndex = 11
        Me.txtheight.Text = "400"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(97, 598)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 29)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Add Stamp"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(185, 598)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(77, 29)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Save PDF"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 558)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Stamp Color"
        '
        'cbostampcolor
        '
        Me.cbostampcolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbostampcolor.FormattingEnabled = True
        Me.cbostampcolor.Location = New System.Drawing.Point(7, 572)
        Me.cbostampcolor.Margin = New System.Windows.Forms.Padding(2)
        Me.cbostampcolor.Name = "cbostampcolor"
        Me.cbostampcolor.Size = New System.Drawing.Size(88, 21)
        Me.cbostampcolor.TabIndex = 15
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(295, 606)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Stamp Text"
        '
        'txtstamptext
        '
        Me.txtstamptext.Location = New System.Drawing.Point(369, 601)
        Me.txtstamptext.Margin = New System.Windows.Forms.Padding(2)
        Me.txtstamptext.Name = "txtstamptext"
        Me.txtstamptext.Size = New System.Drawing.Size(162, 20)
        Me.txtstamptext.TabIndex = 17
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 653)
        Me.Controls.Add(Me.txtstamptext)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbostampcolor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtheight)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtwidth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txttop)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtleft)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbostampicon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.AxPDFViewer1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.AxPDFViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxPDFViewer1 As AxPDFViewerLib.AxPDFViewer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbostampicon As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtleft As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttop As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwidth As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtheight As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbostampcolor As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtstamptext As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
