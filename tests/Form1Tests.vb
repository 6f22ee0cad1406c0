''' <summary>
''' Each test drives Form1 through its controls and public methods, clicking buttons with
''' PerformClick and then checking the status label, the path boxes or the .xlsx written to disk.
''' Every form is made and disposed within its own test, and the temporary files get Guid names so
''' runs never share a path. ClosedXML reads the workbook back, so the checks cover what was
''' actually saved.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartShowsTheWindowWithItsIconAndStatus()
        ' The program, started as a user would, keeps its main window open.
        Dim start As New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "txtToExcel.exe")) With {.UseShellExecute = False}
        Using program = Process.Start(start)
            ' WaitForExit returns False only if the process is still running after three seconds.
            ' Kill then ends it so it does not outlive the test.
            Assert.False(program.WaitForExit(3000))
            program.Kill()
        End Using
        Using form As New txtToExcel.Form1
            form.Show()
            Assert.True(form.Visible)
            Assert.Equal(16, form.Icon.Width)
            Assert.Equal("准备", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseFillsBothPathsAndCancelClearsThem()
        Dim source = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".data.txt")
        File.WriteAllText(source, "a")
        Using form As New txtToExcel.Form1, timer As New System.Windows.Forms.Timer With {.Interval = 500}
            form.Show()
            ' The timer answers the modal dialog: its file name box has the focus.
            Dim name = source
            ' PerformClick blocks until the modal dialog closes, so the timer's ticks, pumped by
            ' the dialog's message loop, take the most recently opened form as the dialog and
            ' answer it. The lambda captures name, so clearing it below makes the next tick cancel
            ' instead.
            AddHandler timer.Tick, Sub()
                                       Dim dialog = Application.OpenForms(Application.OpenForms.Count - 1)
                                       If name = "" Then
                                           dialog.CancelButton.PerformClick()
                                       Else
                                           dialog.ActiveControl.Text = name
                                           dialog.AcceptButton.PerformClick()
                                       End If
                                   End Sub
            timer.Start()
            form.Button1.PerformClick()
            Assert.Equal(source, form.TextBoxTxt.Text)
            ' ChangeExtension replaces only the last extension, so x.data.txt becomes x.data.xlsx.
            Assert.Equal(Path.ChangeExtension(source, ".xlsx"), form.TextBoxExcel.Text)
            name = ""
            form.Button1.PerformClick()
            timer.Stop()
            Assert.Equal("", form.TextBoxTxt.Text & form.TextBoxExcel.Text)
            Assert.Equal("错误：未选择文件", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertWritesTheValidLinesToTheWorkbook()
        Dim source = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Dim target = Path.ChangeExtension(source, ".xlsx")
        ' Of the four lines, one is empty and one is only spaces. The status expects 4/4 read with
        ' 2 valid lines.
        File.WriteAllLines(source, {"a,b,c", "", "   ", "d,,f"})
        Using form As New txtToExcel.Form1
            form.Show()
            form.TextBoxTxt.Text = source
            form.TextBoxExcel.Text = target
            form.Button2.PerformClick()
            Assert.Equal("ok成功 4/4 (有效行数: 2)", form.ToolStripStatusLabel1.Text)
        End Using
        Using book As New XLWorkbook(target)
            Dim sheet = book.Worksheet(1)
            Dim cells = From r In {1, 2, 3} From c In {1, 2, 3} Select sheet.Cell(r, c).GetString()
            ' Row 3 must be empty, which shows the blank lines are skipped rather than written.
            ' The empty field in "d,,f" leaves cell (2,2) empty.
            Assert.Equal({"a", "b", "c", "d", "", "f", "", "", ""}, cells)
            Assert.Equal("Arial", sheet.Cell(2, 3).Style.Font.FontName)
            Assert.Equal(10, sheet.Cell(2, 3).Style.Font.FontSize)
            Assert.Equal(15, sheet.RowHeight)
            Assert.Equal({30, 15, 40}, {sheet.Column(1).Width, sheet.Column(5).Width, sheet.Column(6).Width})
        End Using
    End Sub

    <Fact>
    Public Sub GetRBReturnsTheCheckedDelimiterOrAComma()
        Using form As New txtToExcel.Form1
            Assert.Equal(",", form.getRB())
            form.RadioButton2.Checked = True
            Assert.Equal(";", form.getRB())
            form.RadioButton3.Checked = True
            Assert.Equal("|", form.getRB())
            ' Checking RadioButton3 cleared RadioButton2, so unchecking it leaves no button
            ' checked, and getRB falls back to a comma.
            form.RadioButton3.Checked = False
            Assert.Equal(",", form.getRB())
        End Using
    End Sub

    <Fact>
    Public Sub ConvertReportsAMissingPathOrSource()
        Using form As New txtToExcel.Form1
            form.TextBoxExcel.Text = Path.Combine(Path.GetTempPath(), "out.xlsx")
            ' The form is never shown. With an empty source path the missing-file message comes
            ' first, and a Guid path that does not exist then gets the existence message.
            form.taskToExcel()
            Assert.Equal("错误：未选择文件", form.ToolStripStatusLabel1.Text)
            form.TextBoxTxt.Text = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
            form.taskToExcel()
            Assert.Equal("错误：文件不存在", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

End Class
