' Lets the user pick a CSV batch list and, for each row, writes a copy of a source PDF with a
' chosen reading direction, page layout and document info entries. FileConvert reads the rows with
' a TextFieldParser and passes eight fields from each row to PDF_Edit. PDF_Edit opens the source
' through a PdfReader and writes the new file through a PdfStamper. Both report progress to the
' log box through LogAdd, which pumps window messages so the log repaints while the loop runs on
' the UI thread. A failed row or file is logged and the loop moves on. The other handlers serve
' the menu: exit, the about box, and help pages opened through the site module.
Option Strict On
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' 起動フォーム
''' </summary>
Public Class frmMain

    Private Sub FileConvert()

        Dim ofd As New OpenFileDialog()
        Dim fn As String

        ofd.FileName = ""
        ofd.InitialDirectory = ""
        ofd.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "開くファイルを選択してください"
        ' RestoreDirectory puts the working directory back after the dialog, so relative paths
        ' inside the CSV resolve against the process's own working directory, not the folder the
        ' CSV was picked from.
        ofd.RestoreDirectory = True
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True

        If ofd.ShowDialog() = DialogResult.OK Then
            ' The CSV is decoded as code page 932 (Shift-JIS), so it must be saved in that
            ' encoding for Japanese titles and paths to read correctly.
            fn = ofd.FileName
            'テキストフィールドパーサで読みこみ

            Dim tfp As TextFieldParser = New TextFieldParser(fn, System.Text.Encoding.GetEncoding(932))
            '区切り文字はコンマ
            tfp.TextFieldType = FieldType.Delimited
            tfp.Delimiters = New String() {","}
            '前後の" "は刈り込む
            tfp.HasFieldsEnclosedInQuotes = True
            ' With quoted fields enabled, a title that holds a comma can be wrapped in double
            ' quotes. Trimming lets a value such as " right " still match the upper-cased cases in
            ' PDF_Edit.
            tfp.TrimWhiteSpace = True

            '全ての行を読み込み、PDFに反映する
            While Not tfp.EndOfData
                ' Each row needs at least eight fields: input, output, title, subject, author,
                ' keywords, direction, layout. Extra fields are ignored. A shorter or malformed
                ' row is logged, as a failed file is, and the batch goes on with the next row.
                Try
                    Dim strFields() As String = tfp.ReadFields()
                    PDF_Edit(strFields(0), strFields(1), strFields(2), strFields(3), strFields(4), strFields(5), strFields(6), strFields(7))
                Catch ex As Exception
                    LogAdd("!!!!例外発生:" & ex.Message.ToString)
                End Try
            End While

            'クローズ
            tfp.Close()

            ' This message appears once the loop ends, even when rows failed; failures show only
            ' in the log.
            MsgBox("変換が完了しました.", vbInformation, "完了")

        End If

    End Sub

    ''' <summary>
    ''' Direction and PageLayout are matched after ToUpper, so "left" and "Left" both select
    ''' left-to-right. A value that matches no case leaves that preference unset.
    ''' </summary>
    Private Sub PDF_Edit(ByVal ReadFile As String, ByVal WriteFile As String, ByVal Title As String, ByVal Subject As String, _
                         ByVal Author As String, ByVal Keywords As String, ByVal Direction As String, ByVal PageLayout As String)
        Dim r As PdfReader = Nothing
        Dim fs As FileStream = Nothing
        Try
            LogAdd("読込開始→" & ReadFile)
            r = New PdfReader(ReadFile)
            LogAdd("読込完了→" & ReadFile)

            'fsにより、ファイルを書き込み用に開く
            fs = New FileStream(WriteFile, FileMode.Create, FileAccess.Write)
            'r(元ファイル), fs(書き出すストリーム)としてStamperオブジェクト生成
            Dim p As PdfStamper = New PdfStamper(r, fs)

            '表示方向
            Select Case Direction.ToUpper
                Case "LEFT"
                    p.ViewerPreferences = PdfWriter.DirectionL2R '表示方向左から右
                Case "RIGHT"
                    p.ViewerPreferences = PdfWriter.DirectionR2L '表示方向右から左(開きが右から)
            End Select

            'ページレイアウト設定
            Select Case PageLayout.ToUpper
                ' Each layout keyword maps to one PdfWriter page-layout constant; the _SCROLL
                ' forms pick the continuous column constants instead of the page-by-page ones.
                Case "SINGLE" 'ページごと(単一)
                    p.ViewerPreferences = PdfWriter.PageLayoutSinglePage '単一ページ
                Case "SINGLE_SCROLL" '連続(単一)
                    p.ViewerPreferences = PdfWriter.PageLayoutOneColumn '1カラム・連続
                Case "DOUBLE" 'ページごと(見開き)
                    p.ViewerPreferences = PdfWriter.PageLayoutTwoPageLeft 'ページごと(見開き)
                Case "DOUBLE_SCROLL" '連続(見開き)
                    p.ViewerPreferences = PdfWriter.PageLayoutTwoColumnLeft '2カラム(左開き)・連続
                Case "DOUBLE_COVER" 'ページごと(表紙別)
                    p.ViewerPreferences = PdfWriter.PageLayoutTwoPageRight 'ページごと(表紙別)
                Case "DOUBLE_COVER_SCROLL" '連続(表紙別)
                    p.ViewerPreferences = PdfWriter.PageLayoutTwoColumnRight '2カラム(表紙別)・連続
            End Select

            'PDFのinfo情報のセットを行う
            Dim d As System.util.INullValueDictionary(Of String, String) = r.Info

            '-指定は「変更なし」
            If Title <> "-" Then d("Title") = Title
            ' Entries start from the source's Info dictionary, so a field given as "-" keeps
            ' whatever value the source file already had.
            If Subject <> "-" Then d("Subject") = Subject
            If Author <> "-" Then d("Author") = Author
            If Keywords <> "-" Then d("Keywords") = Keywords

            'info情報の追加書き込み
            p.MoreInfo = d

            ' The stamper is closed first because closing it is what writes the stamped PDF into
            ' fs; the stream and the reader are closed after that.
            LogAdd("書込開始→" & WriteFile)
            'ストリームを閉じる
            p.Close()
            fs.Close()
            r.Close()
            LogAdd("書込完了→" & WriteFile)
        Catch ex As Exception
            ' A failure at any step, from an unreadable source to an unwritable target, is only
            ' logged. The caller then goes on to the next CSV row.
            LogAdd("!!!!例外発生:" & ex.Message.ToString)
        Finally
            ' A failed file still releases its output stream and its reader.
            If fs IsNot Nothing Then fs.Close()
            If r IsNot Nothing Then r.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Prepends one line per message in the form "[yyyy/MM/dd HH:mm:ss] message". The whole text is
    ''' rebuilt on each call, so each call costs more as the log grows.
    ''' </summary>
    Private Sub LogAdd(ByVal Message As String)

        ' Newest entries go on top, and the caret moves to the start so the latest line stays
        ' visible.
        txtLog.Text = Format(Now, "[yyyy/MM/dd HH:mm:ss] ") & Message & vbNewLine & txtLog.Text
        txtLog.Select(0, 0)
        ' DoEvents lets the box repaint during the conversion loop, which runs on the UI thread.
        ' It also lets pending menu clicks be handled before the loop resumes.
        Application.DoEvents()

    End Sub

    Private Sub mnuConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConvert.Click
        FileConvert()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Application.Exit()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frm As New frmPelvizaAbout
        frm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frm.Dispose()
    End Sub

    Private Sub mnuHelpOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpOnline.Click

        ViewNavigateURL(ServiceLinkType.OnlineManual)

    End Sub


    Private Sub mnuHelpDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpDonate.Click

        ' The donation page opens only after the user confirms with OK; Cancel does nothing.
        If MsgBox("寄付についてのサイトを開きます.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "確認") = MsgBoxResult.Ok Then

            ViewNavigateURL(ServiceLinkType.Donate)

        End If

    End Sub

End Class
