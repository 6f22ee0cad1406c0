' Converts a delimited text file into an Excel workbook through Office interop, driven by two
' buttons on the form. Button1 picks the source file, remembers its path in p_txt for the next
' dialog, and proposes an .xlsx path beside it. Button2 runs taskToExcel, which counts the lines,
' then reads the file again and writes each non-blank line's fields into one worksheet row. getRB
' supplies the separator from the radio buttons, and buttonEnable locks the inputs while the
' single-threaded loop keeps the form responsive with DoEvents.
Imports Microsoft.Office.Interop
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Full path of the last file picked in the dialog; it stays empty until a pick succeeds and is
    ''' used to reopen the dialog in that file's folder.
    ''' </summary>
    Dim p_txt As String = ""

    ''' <summary>
    ''' Maps the checked radio button to a one-character separator: RadioButton2 gives ";" and
    ''' RadioButton3 gives "|", while RadioButton1 or no checked button both give ",".
    ''' </summary>
    Public Function getRB() As String
        Dim delimiters() As String = {",", ";", "|"}

        If RadioButton1.Checked Then
            Return delimiters(0)
        ElseIf RadioButton2.Checked Then
            Return delimiters(1)
        ElseIf RadioButton3.Checked Then
            Return delimiters(2)
        Else
            Return delimiters(0)
        End If
    End Function

    Public Sub taskToExcel()
        ' Both paths are required, because the source is read from the first box and the workbook
        ' is saved to the path in the second.
        If (TextBoxTxt.Text = "") Or (TextBoxExcel.Text = "") Then
            ToolStripStatusLabel1.Text = "错误：未选择文件"
            Exit Sub
        End If

        If Not File.Exists(TextBoxTxt.Text) Then
            ToolStripStatusLabel1.Text = "错误：文件不存在"
            Button1.Focus()
            Exit Sub
        End If

        ' Inputs stay locked so the delimiter and paths cannot change mid-run; they are re-enabled
        ' only when the method reaches its end.
        buttonEnable(False)

        Dim txt_alllines As Int32
        Dim txt_linenumber As Int32
        Dim txt_validlines As Int32

        ToolStripStatusLabel1.Text = "打开文件并统计行数..."
        Application.DoEvents()
        System.Threading.Thread.Sleep(50)

        txt_alllines = 0
        txt_linenumber = 0
        txt_validlines = 0

        ' This first pass only counts lines to size the progress bar; the file is then reopened
        ' for the real read.
        Dim r_alllines As New StreamReader(TextBoxTxt.Text, System.Text.Encoding.Default)
        While r_alllines.Peek >= 0
            r_alllines.ReadLine()
            txt_alllines = txt_alllines + 1
        End While
        r_alllines.Close()

        ' The extra step leaves room for the PerformStep call after the loop.
        ToolStripProgressBar1.Maximum = txt_alllines + 1
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Step = 1


        ToolStripStatusLabel1.Text = "开始读取..."
        Application.DoEvents()
        System.Threading.Thread.Sleep(50)

        Dim tempLine As String

        Dim sr As StreamReader = New StreamReader(TextBoxTxt.Text, System.Text.Encoding.Default)

        Try
            Dim app_ex As New Excel.Application
            ' With alerts off, SaveAs overwrites an existing target file without a prompt.
            app_ex.DisplayAlerts = False
            app_ex.Visible = False
            Dim book_ex As Excel.Workbook = app_ex.Workbooks.Add

            Dim sheet_ex As Excel.Worksheet = book_ex.Sheets(1)

            tempLine = ""

            Do Until sr.Peek() < 0
                txt_linenumber = txt_linenumber + 1
                ToolStripProgressBar1.PerformStep()
                ToolStripProgressBar1.Value = txt_linenumber
                ToolStripStatusLabel1.Text = "正在读取并写入..." & txt_alllines & "/" & txt_linenumber
                Application.DoEvents()
                ' Each line waits 50 ms after pumping messages, so a 1,000-line file takes at
                ' least 50 seconds.
                System.Threading.Thread.Sleep(50)

                tempLine = Trim(sr.ReadLine())
                ' Blank or whitespace-only lines are skipped and take no row: for the lines "a,b",
                ' "" and "c", rows 1 and 2 are filled.
                If Not tempLine = "" Then
                    txt_validlines = txt_validlines + 1
                    ' Split keeps empty fields, so "a;;c" with ";" yields three fields; the empty
                    ' one is not written, leaving column 2 blank and "c" in column 3.
                    Dim fields() As String = tempLine.Split(CChar(getRB()))
                    For t = 0 To UBound(fields)
                        If Not fields(t) Is Nothing Then
                            If Not fields(t) = "" Then
                                sheet_ex.Cells(txt_validlines, t + 1) = fields(t)
                            End If
                        End If
                    Next
                End If
            Loop

            ' Formatting is applied to the whole sheet after all data is written, and the first
            ' six columns get fixed widths.
            sheet_ex.Cells.Font.Name = "Arial"
            sheet_ex.Cells.Font.Size = 10
            sheet_ex.Cells.RowHeight = 15
            sheet_ex.Cells.HorizontalAlignment = 1
            sheet_ex.Cells.VerticalAlignment = 3
            sheet_ex.Columns(1).ColumnWidth = 30
            sheet_ex.Columns(2).ColumnWidth = 15
            sheet_ex.Columns(3).ColumnWidth = 15
            sheet_ex.Columns(4).ColumnWidth = 15
            sheet_ex.Columns(5).ColumnWidth = 15
            sheet_ex.Columns(6).ColumnWidth = 40
            ' References are dropped and Excel is quit so the hidden Excel process can end once
            ' GC.Collect runs.
            sheet_ex = Nothing
            book_ex.SaveAs(TextBoxExcel.Text)
            book_ex.Close()
            book_ex = Nothing
            app_ex.Quit()
            app_ex = Nothing
        Finally
            ' The reader is closed even if an Excel call throws, and the exception still reaches
            ' the caller.
            sr.Close()
        End Try

        GC.Collect()

        ToolStripStatusLabel1.Text = "ok成功 " & txt_alllines & "/" & txt_linenumber & " (有效行数: " & txt_validlines & ")"

        ToolStripProgressBar1.PerformStep()
        ToolStripProgressBar1.Value = 0

        buttonEnable(True)

    End Sub

    Public Sub buttonEnable(Optional ByVal enable As Boolean = False)
        Button1.Enabled = enable
        Button2.Enabled = enable
        RadioButton1.Enabled = enable
        RadioButton2.Enabled = enable
        RadioButton3.Enabled = enable
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        buttonEnable(False)

        Dim openFileDir = ""
        Dim openFileName = ""

        If Not p_txt = "" Then
            Dim pathParts() = Split(p_txt, "\")

            ' Keeps everything up to the last backslash: for "C:\data\in.txt" the last part
            ' "in.txt" (6 characters) is cut, leaving "C:\data\".
            openFileDir = p_txt.Substring(0, p_txt.Length - pathParts(UBound(pathParts)).Length)
        Else
            ' Without an earlier pick, a fixed shell location string is used as the start folder.
            openFileDir = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        End If

        OpenFileDialog1.InitialDirectory = Trim(openFileDir)
        OpenFileDialog1.Filter = "txt 记事本(*.txt)|*.txt|CSV 逗号分隔(*.csv)|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            openFileName = OpenFileDialog1.FileName

            If File.Exists(openFileName) Then
                p_txt = openFileName
                TextBoxTxt.Text = p_txt
                ' Strips the final extension: "C:\data\in.txt" becomes "C:\data\in", so the
                ' proposed workbook is "C:\data\in.xlsx".
                openFileName = System.Text.RegularExpressions.Regex.Replace(p_txt, "\.(.[^\.]*)$", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                TextBoxExcel.Text = openFileName & ".xlsx"

                Button2.Focus()
            Else
                openFileName = ""
            End If
        End If

        ' This is reached on cancel or when the file no longer exists; both boxes are cleared so
        ' taskToExcel refuses to run.
        If openFileName = "" Then
            TextBoxTxt.Text = ""
            TextBoxExcel.Text = ""
            ToolStripStatusLabel1.Text = "错误：未选择文件"
            Button1.Focus()
        End If

        buttonEnable(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        taskToExcel()
    End Sub

    ''' <summary>
    ''' Each link label opens a fixed web address with the system's default handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://u.ctrip.com/union/redirect.aspx?jt=99F2AAB097185C2AAB9D5A93882C2E32&acct=YOUR_AFFILIATE_ACCOUNT&ouid=")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://www.elvovo.com")
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("http://u.ctrip.com/union/redirect.aspx?jt=99F2AAB097185C2ABC9C7CCA8B5808D2&acct=YOUR_AFFILIATE_ACCOUNT&ouid=")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("http://u.ctrip.com/union/redirect.aspx?jt=99F2AAB097185C2A805334DC48869B72&acct=YOUR_AFFILIATE_ACCOUNT&ouid=")
    End Sub

End Class
