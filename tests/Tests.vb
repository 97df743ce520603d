Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Drives frmMain through its own controls, one test a job. Run under Mono in Xvfb; prints each
''' failure and ends with "N passed, N failed".
''' </summary>
Module Tests

    ''' <summary>
    ''' Character sets that generated output may hold. Digits has no zero, so a "0" in the output
    ''' falls in no set and fails the 600-character total in CreateOutput.
    ''' </summary>
    Const Letters As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Const Digits As String = "123456789"
    Const Symbols As String = "`~!@#$%^&*()-_=+[{]}\|;:',<.>/?"

    ''' <summary>
    ''' Tallies kept across every test. Main prints them and turns failed into the exit code.
    ''' </summary>
    Dim passed As Integer
    Dim failed As Integer
    ' Answers still to give, in order: the button to click and, for a file dialog, the file name.
    Dim Pending As New Queue(Of String())
    ' Texts of the message boxes answered during the current test.
    Dim Messages As New List(Of String)

    ''' <summary>
    ''' The timer is started before any test, so queued answers can be given while a button click is
    ''' blocked in a dialog. Tests run in the listed order, each on a new window, and the result is
    ''' 0 only when none failed.
    ''' </summary>
    Function Main() As Integer

        ' Tick is raised by the UI message loop, which keeps running inside a modal dialog, so
        ' AnswerDialog can click a button while PerformClick has not yet returned.
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick, AddressOf AnswerDialog
        ticker.Start()

        Run("Create Output", AddressOf CreateOutput)
        Run("Category check boxes", AddressOf CategoryCheckBoxes)
        Run("Chance bars", AddressOf ChanceBars)
        Run("Advanced Settings", AddressOf AdvancedSettings)
        Run("Stack and Replace Output", AddressOf StackAndReplace)
        Run("Casing", AddressOf Casing)
        Run("Hex Code", AddressOf HexCode)
        Run("Password", AddressOf Password)
        Run("WTF?!", AddressOf Wtf)
        Run("Stylize", AddressOf Stylize)
        Run("Clear Output", AddressOf ClearOutput)
        Run("Save Output", AddressOf SaveOutput)
        Run("Import Text", AddressOf ImportText)
        Run("Append Output", AddressOf AppendOutput)
        Run("Close", AddressOf CloseWindow)
        Run("Unusable number", AddressOf UnusableNumber)

        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)

    End Function

    ''' <summary>
    ''' Every test gets a new window and an empty queue and message list, so one test's leftovers
    ''' cannot pass or fail the next.
    ''' </summary>
    Sub Run(name As String, test As Action(Of frmMain))

        Dim f As New frmMain()
        Pending.Clear()
        Messages.Clear()
        ' Each test runs in a new, empty temp folder, so relative names such as output1.txt and
        ' output2.txt start unused.
        Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)

        Try
            f.Show()
            ' Lets the shown window handle its pending messages before the test touches its
            ' controls.
            Application.DoEvents()
            test(f)
            ' An answer still queued here means the dialog the test expected never opened.
            Check(Pending.Count = 0, "a dialog did not open")
            passed += 1
        Catch ex As Exception
            failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try

        f.Dispose()

    End Sub

    ''' <summary>
    ''' The thrown message is what Run prints. The first failing check ends its test, so later
    ''' checks in it are not reached.
    ''' </summary>
    Sub Check(condition As Boolean, what As String)

        If Not condition Then Throw New Exception(what)

    End Sub

    ' Queues the answer to the next dialog the window opens.
    Sub Answer(button As String, Optional fileName As String = Nothing)

        Pending.Enqueue({button, fileName})

    End Sub

    ''' <summary>
    ''' Gathers controls depth first, each parent before its children, so controls inside containers
    ''' such as group boxes are found too.
    ''' </summary>
    Function AllControls(parent As Control) As List(Of Control)

        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found

    End Function

    ' Runs on the timer inside a dialog's modal loop: answers an open dialog as a user would.
    Sub AnswerDialog(sender As Object, e As EventArgs)

        ' With nothing queued no dialog is expected, so a tick does nothing.
        If Pending.Count = 0 Then Exit Sub

        ' The first visible form other than frmMain with a button whose text matches the head
        ' answer takes it. Forms without that button are skipped, and the answer waits for a later
        ' tick.
        For Each dialog As Form In Application.OpenForms
            If TypeOf dialog Is frmMain OrElse Not dialog.Visible Then Continue For

            Dim answer As String() = Pending.Peek()
            Dim controls As List(Of Control) = AllControls(dialog)
            Dim button As Button = controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = answer(0))
            If button Is Nothing Then Continue For

            ' A queued file name is typed into the dialog's first combo box with DropDown style.
            ' First throws if there is none.
            If answer(1) IsNot Nothing Then
                controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = answer(1)
            End If

            ' Every private string field of the dialog goes into Messages, which is how tests read
            ' a message box's text. Tests use Contains, so the other fields do no harm.
            For Each field As FieldInfo In dialog.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                If field.FieldType Is GetType(String) Then Messages.Add(CStr(field.GetValue(dialog)))
            Next

            ' Dequeuing before the click means a dialog opened by this click is answered from the
            ' next entry. Exit Sub limits each tick to one answer.
            Pending.Dequeue()
            button.PerformClick()
            Exit Sub
        Next

    End Sub

    Sub Create(f As frmMain, count As String)

        f.txtCharNum.Text = count
        f.btnCreate.PerformClick()

    End Sub

    ' Raises a bar's Scroll event, as dragging its thumb does.
    Sub Scroll(bar As TrackBar, value As Integer)

        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})

    End Sub

    ''' <summary>
    ''' Counts the characters of text found in allowed, with repeats counted each time.
    ''' </summary>
    Function Count(text As String, allowed As String) As Integer

        Return text.Count(Function(c) allowed.Contains(c))

    End Function

    ''' <summary>
    ''' With default settings, 12 characters are expected, all letters. 600 characters with all
    ''' three categories is enough for each category to show up at least once.
    ''' </summary>
    Sub CreateOutput(f As frmMain)

        Create(f, "12")
        Check(f.txtOutput.TextLength = 12 AndAlso Count(f.txtOutput.Text, Letters) = 12, "letters only gave " & f.txtOutput.Text)

        f.chkStatic.Checked = True
        f.chkNumbers.Checked = True
        f.chkSymbols.Checked = True
        Create(f, "600")
        Dim text As String = f.txtOutput.Text
        Check(text.Length = 600 AndAlso Count(text, Letters & Digits & Symbols) = 600, "unexpected characters in " & text)
        Check(Count(text, Letters) > 0 AndAlso Count(text, Digits) > 0 AndAlso Count(text, Symbols) > 0, "a category is missing from " & text)

    End Sub

    ''' <summary>
    ''' Only Letters is checked by default, so unchecking it leaves no category. With one category,
    ''' that category's bar is expected at its maximum and all bars locked. A second category
    ''' unlocks them.
    ''' </summary>
    Sub CategoryCheckBoxes(f As frmMain)

        f.chkLetters.Checked = False
        Check(Not f.btnCreate.Enabled, "Create enabled with no category")

        f.chkSymbols.Checked = True
        Check(f.btnCreate.Enabled, "Create disabled with symbols checked")
        Check(f.scBar.Value = f.scBar.Maximum, "symbol bar not at its maximum")
        Check(Not (f.lcBar.Enabled Or f.ncBar.Enabled Or f.scBar.Enabled), "bars not locked")

        f.chkNumbers.Checked = True
        Check(f.lcBar.Enabled And f.ncBar.Enabled And f.scBar.Enabled, "bars still locked")

    End Sub

    ''' <summary>
    ''' With the letter bar at its minimum, letters must still appear but be under a fifth of the
    ''' digits. For example, 300 letters passes only with more than 1500 digits.
    ''' </summary>
    Sub ChanceBars(f As frmMain)

        f.btnAd.PerformClick()
        f.chkNumbers.Checked = True
        Scroll(f.lcBar, f.lcBar.Minimum)
        Create(f, "2000")

        Dim letterCount As Integer = Count(f.txtOutput.Text, Letters)
        Dim digitCount As Integer = Count(f.txtOutput.Text, Digits)
        Check(letterCount > 0 AndAlso letterCount * 5 < digitCount, letterCount & " letters and " & digitCount & " digits")

    End Sub

    ''' <summary>
    ''' Advanced Settings is toggled open, then shut. Open, the group must hold the Stylize group
    ''' and the symbol bar. Shut, it must hold the button and count box, and the hidden controls
    ''' must lie outside its client area.
    ''' </summary>
    Sub AdvancedSettings(f As frmMain)

        f.btnAd.PerformClick()
        Dim area As Rectangle = f.grpSettings.ClientRectangle
        Check(area.Contains(f.GroupBox6.Bounds) AndAlso area.Contains(f.scBar.Bounds), "Stylize or the symbol bar cut off at " & f.grpSettings.Size.ToString())
        f.btnAd.PerformClick()
        area = f.grpSettings.ClientRectangle
        Check(area.Contains(f.btnAd.Bounds) AndAlso area.Contains(f.txtCharNum.Bounds), "Advanced Settings or the count box cut off at " & f.grpSettings.Size.ToString())
        For Each hidden As Control In {f.GroupBox6, f.lcBar, f.ncBar, f.scBar}
            Check(Not area.IntersectsWith(hidden.Bounds), hidden.Name & " still shown at " & f.grpSettings.Size.ToString())
        Next

    End Sub

    ''' <summary>
    ''' Stack mode adds up: 5 + 5 + 7 (a hex code such as abc-123) + 8 (a password) = 25. In Replace
    ''' mode, each result stands alone.
    ''' </summary>
    Sub StackAndReplace(f As frmMain)

        Create(f, "5")
        Create(f, "5")
        f.btnHex.PerformClick()
        f.btnPass.PerformClick()
        Check(f.txtOutput.TextLength = 25, "Stack gave " & f.txtOutput.Text)

        f.chkStatic.Checked = True
        Create(f, "5")
        Check(f.txtOutput.TextLength = 5, "Replace Create gave " & f.txtOutput.Text)
        f.btnHex.PerformClick()
        Check(f.txtOutput.TextLength = 7, "Replace Hex Code gave " & f.txtOutput.Text)
        f.btnPass.PerformClick()
        Check(f.txtOutput.TextLength = 8, "Replace Password gave " & f.txtOutput.Text)

    End Sub

    Sub Casing(f As frmMain)

        ' Lowercase must leave no capitals. Uppercase is checked through the box's CharacterCasing
        ' and by creating 300 characters in Replace mode.
        f.chkLow.Checked = True
        Create(f, "300")
        Check(Count(f.txtOutput.Text, Letters.ToUpper()) = 0, "capitals with Lowercase: " & f.txtOutput.Text)

        f.chkUp.Checked = True
        Check(f.txtOutput.CharacterCasing = CharacterCasing.Upper, "Uppercase not set")
        f.chkStatic.Checked = True
        Create(f, "300")
        Check(f.txtOutput.TextLength = 300 AndAlso Count(f.txtOutput.Text, Letters.ToLower()) = 0, "small letters with Uppercase: " & f.txtOutput.Text)
        f.chkAny.Checked = True
        Check(f.txtOutput.CharacterCasing = CharacterCasing.Normal, "Anycase not set")

    End Sub

    Sub HexCode(f As frmMain)

        f.btnHex.PerformClick()
        ' Three characters, a hyphen, then three more, all letters or digits 1 to 9.
        Check(Regex.IsMatch(f.txtOutput.Text, "^[A-Za-z1-9]{3}-[A-Za-z1-9]{3}$"), "Hex Code gave " & f.txtOutput.Text)

    End Sub

    Sub Password(f As frmMain)

        ' The first letter a new window draws once failed about one time in a hundred, so many new
        ' windows are tried.
        For i As Integer = 1 To 400
            Using window As New frmMain()
                window.Show()
                window.btnPass.PerformClick()
                ' Four pairs, each a digit 1 to 9 followed by a letter.
                Check(Regex.IsMatch(window.txtOutput.Text, "^([1-9][A-Za-z]){4}$"), "Password gave " & window.txtOutput.Text)
            End Using
        Next

    End Sub

    Sub Wtf(f As frmMain)

        ' Expects 9000 characters added after the existing "abc" and Numbers, Symbols and
        ' Uppercase turned on.
        f.txtOutput.Text = "abc"
        f.btnWTF.PerformClick()
        Check(f.txtOutput.TextLength = 9003 AndAlso f.txtOutput.Text.StartsWith("abc"), "added " & (f.txtOutput.TextLength - 3))
        Check(f.chkNumbers.Checked And f.chkSymbols.Checked And f.chkUp.Checked, "categories or Uppercase not set")

    End Sub

    Sub Stylize(f As frmMain)

        ' The dialog's values are set before the click, so answering OK hands these values back to
        ' the window.
        f.Fd.Font = New Font(FontFamily.GenericSerif, 14, System.Drawing.FontStyle.Bold)
        f.Fd.Color = Color.Red
        Answer("OK")
        f.btnFont.PerformClick()
        Check(f.txtSample.Font.Bold AndAlso f.txtSample.Font.Size = 14, "font not set: " & f.txtSample.Font.ToString())
        Check(f.txtSample.ForeColor.ToArgb() = Color.Red.ToArgb(), "text color not set")

        f.Cd.Color = Color.Navy
        Answer("OK")
        f.btnBGColor.PerformClick()
        Check(f.txtSample.BackColor.ToArgb() = Color.Navy.ToArgb(), "background not set")

        ' Index 1 is expected to mean right. A typed "Up" that matches no item must disable Apply.
        ' Index 2 gives centre for the output box.
        f.Alignment.SelectedIndex = 1
        Check(f.txtSample.TextAlign = ContentAlignment.MiddleRight AndAlso f.btnApply.Enabled, "Right not taken")
        f.Alignment.Text = "Up"
        Check(Not f.btnApply.Enabled, "Apply enabled for typed Up")
        f.Alignment.SelectedIndex = 2

        f.btnApply.PerformClick()
        Check(f.txtOutput.BackColor.ToArgb() = Color.Navy.ToArgb() AndAlso f.txtOutput.ForeColor.ToArgb() = Color.Red.ToArgb(), "colours not applied")
        Check(f.txtOutput.Font.Equals(f.txtSample.Font) AndAlso f.txtOutput.TextAlign = HorizontalAlignment.Center, "font or alignment not applied")

    End Sub

    Sub ClearOutput(f As frmMain)

        ' Every property changed here must be put back to its default by Clear.
        f.txtOutput.Text = "text"
        f.txtOutput.BackColor = Color.Navy
        f.txtOutput.ForeColor = Color.Red
        f.txtOutput.Font = New Font(FontFamily.GenericSerif, 14)
        f.txtOutput.TextAlign = HorizontalAlignment.Center
        f.btnClear.PerformClick()

        Check(f.txtOutput.Text = "" AndAlso f.txtOutput.BackColor = Color.White AndAlso f.txtOutput.ForeColor = Color.Black, "text or colours left")
        Check(f.txtOutput.Font.Equals(Control.DefaultFont) AndAlso f.txtOutput.TextAlign = HorizontalAlignment.Left, "font or alignment left")

    End Sub

    Sub SaveOutput(f As frmMain)

        ' output2.txt already exists, so the second save must skip to output3.txt rather than
        ' overwrite it. The text holds < and & to check that they are escaped.
        File.WriteAllText("output2.txt", "old")
        f.txtOutput.Text = "a<b&c"
        Answer("OK")
        f.btnSave.PerformClick()
        Check(File.ReadAllText("output1.txt") = "a<b&c", "plain save wrote " & File.ReadAllText("output1.txt"))
        Check(Messages.Contains("Output has been saved in a text file."), "no saved message")

        f.txtSample.Font = New Font(FontFamily.GenericSerif, 10, System.Drawing.FontStyle.Bold)
        f.txtSample.BackColor = Color.Navy
        f.txtSample.ForeColor = Color.Red
        f.chkTags.Checked = True
        Answer("OK")
        f.btnSave.PerformClick()
        Check(File.ReadAllText("output2.txt") = "old", "existing output2.txt overwritten")
        ' The face name is read from the sample font, since the generic serif family resolves to a
        ' font that varies by system. Navy is #000080 and red #FF0000.
        Dim head As String = "<html><body bgcolor=""#000080""><font color=""#FF0000"" face=""" & f.txtSample.Font.FontFamily.Name & """><p>"
        Check(File.ReadAllText("output3.txt") = head & "<strong>a&lt;b&amp;c</body></html>", "tags save wrote " & File.ReadAllText("output3.txt"))

        f.chkHTML.Checked = True
        Answer("OK")
        f.btnSave.PerformClick()
        ' The HTML save is expected to put each part on its own line and end with a newline.
        Check(File.ReadAllText("output1.html") = String.Join(Environment.NewLine, head, "<strong>", "a&lt;b&amp;c</body></html>", ""), "HTML save wrote " & File.ReadAllText("output1.html"))

    End Sub

    Sub ImportText(f As frmMain)

        File.WriteAllText("in.txt", "imported")
        f.txtOutput.Text = "abc"
        ' The full path is typed into the file dialog and Open is clicked. In Stack mode the
        ' import is appended with no separator.
        Answer("Open", Path.GetFullPath("in.txt"))
        f.btnLoad.PerformClick()
        Check(f.txtOutput.Text = "abcimported", "Stack import gave " & f.txtOutput.Text)

        f.chkStatic.Checked = True
        Answer("Open", Path.GetFullPath("in.txt"))
        f.btnLoad.PerformClick()
        Check(f.txtOutput.Text = "imported", "Replace import gave " & f.txtOutput.Text)

    End Sub

    Sub AppendOutput(f As frmMain)

        File.WriteAllText("out.txt", "first")
        f.txtOutput.Text = "second"
        ' Two dialogs open in order: the file dialog, then a message box, so both answers are
        ' queued first. A blank line must separate old and new text.
        Answer("Open", Path.GetFullPath("out.txt"))
        Answer("OK")
        f.btnExport.PerformClick()
        Check(File.ReadAllText("out.txt") = "first" & vbCrLf & vbCrLf & "second", "file holds " & File.ReadAllText("out.txt"))
        Check(Messages.Contains("Output has been appended to selected file."), "no appended message")

    End Sub

    Sub CloseWindow(f As frmMain)

        f.btnClose.PerformClick()
        ' Close must dispose the window, not just hide it.
        Check(f.IsDisposed, "window still open")

    End Sub

    Sub UnusableNumber(f As frmMain)

        ' An empty count must bring up the message box and leave the output untouched.
        f.txtOutput.Text = "keep"
        Answer("OK")
        Create(f, "")
        Check(Messages.Contains("That number cannot be used."), "no message")
        Check(f.txtOutput.Text = "keep", "box changed to " & f.txtOutput.Text)

    End Sub

End Module
