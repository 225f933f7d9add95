Imports System.IO
Imports System.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Drives frmMain through its menus, as a user does. The forms share one display, so these tests
''' run one after another in this class.
''' </summary>
Public Class frmMainTests

    ''' <summary>
    ''' Answers the window titled Title once it shows, from inside the modal loop that shows it.
    ''' </summary>
    Private Shared Sub WhenShown(ByVal Title As String, ByVal Answer As Action(Of Form))
        ' A Windows Forms timer ticks from the thread's message loop, so it keeps firing inside a
        ' dialog's modal loop and can answer it there. WhenShown must be called before the call
        ' that opens the window, since that call blocks.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Text = Title Then
                                         ' Disposing before Answer stops further ticks, so each
                                         ' call answers only the first matching window, and only
                                         ' once.
                                         tmr.Dispose()
                                         Answer(f)
                                         Return
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Writes a one-page PDF with a known title, subject and author, so tests can tell which
    ''' metadata a conversion kept and which it replaced.
    ''' </summary>
    Private Shared Sub WritePdf(ByVal FileName As String)
        Using fs As New FileStream(FileName, FileMode.Create)
            Dim doc As New Document()
            PdfWriter.GetInstance(doc, fs)
            doc.AddTitle("元の題")
            doc.AddSubject("元の件名")
            doc.AddAuthor("元の作成者")
            doc.Open()
            doc.Add(New Paragraph("page"))
            doc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub OpensWithItsIconAndCloseEndsIt()
        Dim frm As New frmMain()
        Dim iconWidth As Integer
        ' The icon width is read while the form is still open; clicking Close then ends Run below.
        WhenShown("PDF Batch Tool", Sub(main)
                                        iconWidth = main.Icon.Width
                                        frm.mnuClose.PerformClick()
                                    End Sub)
        ' Run returns once the form has closed, as the program's own start does.
        Application.Run(frm)

        Assert.Equal(16, iconWidth)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ConvertRewritesEachListedPdfAndGoesOnAfterAFailure()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim src As String = Path.Combine(dir, "in.pdf")
        WritePdf(src)
        Dim csv As String = Path.Combine(dir, "list.csv")
        ' Fields run source, output, title, subject, author, keywords, direction, layout, and "-"
        ' keeps the original value. The rows cover a quoted comma with spaces around it, a missing
        ' source, a short row, and direction names in either case.
        File.WriteAllText(csv,
            src & "," & dir & "/out1.pdf,新しい題,-,作成者, ""キー,ワード"" ,right,DOUBLE_COVER" & vbCrLf &
            dir & "/missing.pdf," & dir & "/out2.pdf,-,-,-,-,-,-" & vbCrLf &
            src & "," & dir & "/out4.pdf,短い行" & vbCrLf &
            src & "," & dir & "/out3.pdf,-,-,-,-,LEFT,SINGLE_SCROLL" & vbCrLf,
            Encoding.GetEncoding(932))

        Dim frm As New frmMain()
        frm.Show()
        ' Both answers are queued before the click, because the click blocks first in the file
        ' dialog and then in the completion message box.
        WhenShown("開くファイルを選択してください", Sub(dlg)
                                                   dlg.ActiveControl.Text = csv
                                                   dlg.AcceptButton.PerformClick()
                                               End Sub)
        WhenShown("完了", Sub(msg) msg.AcceptButton.PerformClick())
        Dim before As Date = Now
        frm.mnuConvert.PerformClick()
        frm.Close()

        ' The log is stamped with the 24-hour clock.
        Dim hour As String = frm.txtLog.Text.Substring(12, 2)
        ' Checking the hour both before and after the run lets the test pass when the run crosses
        ' an hour, for example 23 then 00.
        Assert.Contains(hour, {before.ToString("HH"), Now.ToString("HH")})

        Dim r As New PdfReader(dir & "/out1.pdf")
        Assert.Equal("新しい題", r.Info("Title"))
        Assert.Equal("元の件名", r.Info("Subject"))
        Assert.Equal("作成者", r.Info("Author"))
        Assert.Equal("キー,ワード", r.Info("Keywords"))
        ' The first row's right and DOUBLE_COVER become right-to-left reading and a two-page
        ' layout that starts on the right.
        Assert.Equal(PdfName.R2L, r.Catalog.GetAsDict(PdfName.Viewerpreferences).GetAsName(PdfName.Direction))
        Assert.Equal(PdfName.Twopageright, r.Catalog.GetAsName(PdfName.Pagelayout))
        r.Close()

        ' The missing source is logged as an exception and leaves no output, yet the later row for
        ' out3 is still converted.
        Assert.Contains("!!!!例外発生", frm.txtLog.Text)
        Assert.False(File.Exists(dir & "/out2.pdf"))

        r = New PdfReader(dir & "/out3.pdf")
        ' The "-" title keeps the source's original title.
        Assert.Equal("元の題", r.Info("Title"))
        Assert.Equal(PdfName.L2R, r.Catalog.GetAsDict(PdfName.Viewerpreferences).GetAsName(PdfName.Direction))
        Assert.Equal(PdfName.Onecolumn, r.Catalog.GetAsName(PdfName.Pagelayout))
        r.Close()
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheVersion()
        Dim frm As New frmMain()
        frm.Show()
        Dim shown As String = Nothing
        WhenShown("バージョン情報", Sub(about)
                                   shown = DirectCast(about, frmPelvizaAbout).lblVersion.Text
                                   about.AcceptButton.PerformClick()
                               End Sub)
        frm.mnuAbout.PerformClick()
        frm.Close()

        ' The label must contain the version of the assembly that holds frmMain.
        Assert.Contains(GetType(frmMain).Assembly.GetName().Version.ToString(), shown)
    End Sub

End Class
