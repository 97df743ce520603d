' Drives a Windows form that builds random text in txtOutput, and saves it, loads files into it or
' appends it to a chosen file. Every random pick comes from SecureRnd, a cryptographic source
' scaled to [0, 1). btnCreate_Click rolls 1 to 100 for each character and maps the roll to
' letters, numbers or symbols by bands whose upper edges lh, nh and sh follow three trackbars,
' while createChar and createSymbol hand their picks back through the shared fields rndChar and
' rndSym. Checkbox handlers copy their state into Boolean fields that the generators read, and
' they keep btnCreate disabled while no category is chosen. Formatting is set on txtSample first
' and copied to txtOutput by btnApply, while saving reads colors and font straight from txtSample.
Imports System
Imports System.IO

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Set global variables here
    Dim CharNum As String = 0
    ''' <summary>
    ''' Letters, Numbers and Symbols mirror the three category boxes; btnCreate_Click reads these
    ''' fields rather than the boxes.
    ''' </summary>
    Dim Letters As Boolean
    Dim Numbers As Boolean
    Dim Symbols As Boolean
    Dim Spaces As Boolean
    ''' <summary>
    ''' When True, btnCreate_Click, btnHex_Click, btnPass_Click and btnLoad_Click add to txtOutput's
    ''' existing text instead of clearing it first.
    ''' </summary>
    Dim Continuous As Boolean = False
    Dim ParaStyle As Boolean = False
    ''' <summary>
    ''' The file counters live as long as the form, so each save probes names starting one past the
    ''' number last used.
    ''' </summary>
    Dim fileCount As Int32
    Dim htmlfilecount As Int32
    ''' <summary>
    ''' rndNum, rndChar and rndSym carry results out of createChar and createSymbol, which return
    ''' nothing; callers must read rndChar or rndSym right after the call.
    ''' </summary>
    Dim rndNum As Int32
    Dim rndChar As String
    Dim rndSym As String
    ''' <summary>
    ''' Read only by createChar: True mixes cases at random, False gives lowercase unless chkUp is
    ''' checked.
    ''' </summary>
    Dim anycase As Boolean = True
    ''' <summary>
    ''' Set by chkHTML_CheckedChanged; True makes btnSave_Click write an .html file whatever chkTags
    ''' and chkNoStyle say.
    ''' </summary>
    Dim htmlfile As Boolean = False

    ''' <summary>
    ''' ll, nl and sl are fixed lower edges, and lh, nh and sh are movable upper edges, of the
    ''' letter, number and symbol bands on a 1 to 100 roll. A roll counts only when it lies strictly
    ''' between its edges, so the defaults give 13 to 39, 43 to 69 and 73 to 99. The Scroll handlers
    ''' change only the upper edges.
    ''' </summary>
    Dim ll As Int32 = 12
    Dim nl As Int32 = 42
    Dim sl As Int32 = 72
    Dim lh As Int32 = 40
    Dim nh As Int32 = 70
    Dim sh As Int32 = 100

    ''' <summary>
    ''' One provider serves every call to SecureRnd for the life of the form.
    ''' </summary>
    Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider

    'Returns a random value in [0, 1) from a cryptographic source.
    Private Function SecureRnd() As Single

        Dim bytes(3) As Byte
        rng.GetBytes(bytes)
        ' Shifting out the low 8 bits leaves a 24-bit value from 0 to 16777215, and dividing by
        ' 2^24 gives at most 16777215/16777216, which a Single holds exactly, so the result stays
        ' below 1. Callers scale it as Int(SecureRnd() * n + 1) to pick a whole number from 1 to
        ' n, and Int floors before the Int32 assignment, so no rounding up takes place.
        Return CSng((BitConverter.ToUInt32(bytes, 0) >> 8) / 16777216.0)

    End Function

    Private Sub txtCharNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCharNum.TextChanged

        ' CharNum keeps the raw text; btnCreate_Click checks txtCharNum.Text itself and converts
        ' CharNum only in its loop test.
        CharNum = txtCharNum.Text

    End Sub

    ''' <summary>
    ''' Each category handler takes the same two steps. btnCreate is enabled exactly when at least
    ''' one category box is checked, and all bars lock when exactly one is checked. The bars only
    ''' show the split: the generator reads lh, nh and sh, so locking the bars does not move the
    ''' bands.
    ''' </summary>
    Private Sub chkLetters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLetters.CheckedChanged

        'Letters
        If chkLetters.Checked = True Then

            Letters = True

        ElseIf chkLetters.Checked = False Then

            Letters = False

        End If

        'Disable output button
        If chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            btnCreate.Enabled = False

        Else

            btnCreate.Enabled = True

        End If

        'Set trackbars
        If chkLetters.Checked = True And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            ' With only one category left, its bar is pushed to the top and all bars are locked.
            ' Assigning Value from code does not raise Scroll, so lh, nh and sh are not changed
            ' here, and the Else branch below moves the bars back to them.
            lcBar.Value = lcBar.Maximum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = True And chkSymbols.Checked = False Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Maximum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = True Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Maximum
            scBar.Enabled = False

        Else

            lcBar.Enabled = True
            ncBar.Enabled = True
            scBar.Enabled = True
            ' This branch also runs when no box is checked, leaving the bars enabled while
            ' btnCreate is disabled. lh, nh and sh must each lie within their bar's Minimum to
            ' Maximum, because a TrackBar raises ArgumentOutOfRangeException for a Value outside
            ' that range.
            lcBar.Value = lh
            ncBar.Value = nh
            scBar.Value = sh

        End If

    End Sub

    ''' <summary>
    ''' Same steps as chkLetters_CheckedChanged; the three handlers must keep identical rules so
    ''' that the button and bar state do not depend on which box changed last.
    ''' </summary>
    Private Sub chkNumbers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNumbers.CheckedChanged

        'Numbers
        If chkNumbers.Checked = True Then

            Numbers = True

        ElseIf chkNumbers.Checked = False Then

            Numbers = False

        End If

        'Disable output button
        If chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            btnCreate.Enabled = False

        Else

            btnCreate.Enabled = True

        End If

        'Set trackbars
        If chkLetters.Checked = True And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            lcBar.Value = lcBar.Maximum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = True And chkSymbols.Checked = False Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Maximum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = True Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Maximum
            scBar.Enabled = False

        Else

            lcBar.Enabled = True
            ncBar.Enabled = True
            scBar.Enabled = True
            lcBar.Value = lh
            ncBar.Value = nh
            scBar.Value = sh

        End If

    End Sub

    ''' <summary>
    ''' Same steps as chkLetters_CheckedChanged, triggered by the symbols box.
    ''' </summary>
    Private Sub chkSymbols_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSymbols.CheckedChanged

        'Symbols
        If chkSymbols.Checked = True Then

            Symbols = True

        ElseIf chkSymbols.Checked = False Then

            Symbols = False

        End If

        'Disable output button
        If chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            btnCreate.Enabled = False

        Else

            btnCreate.Enabled = True

        End If

        'Set trackbars
        If chkLetters.Checked = True And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            lcBar.Value = lcBar.Maximum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = True And chkSymbols.Checked = False Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Maximum
            ncBar.Enabled = False
            scBar.Value = scBar.Minimum
            scBar.Enabled = False

        ElseIf chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = True Then

            lcBar.Value = lcBar.Minimum
            lcBar.Enabled = False
            ncBar.Value = ncBar.Minimum
            ncBar.Enabled = False
            scBar.Value = scBar.Maximum
            scBar.Enabled = False

        Else

            lcBar.Enabled = True
            ncBar.Enabled = True
            scBar.Enabled = True
            lcBar.Value = lh
            ncBar.Value = nh
            scBar.Value = sh

        End If

    End Sub

    ''' <summary>
    ''' Only sets the flag; the button check below gives the same result as before, because this box
    ''' does not affect the categories.
    ''' </summary>
    Private Sub chkContinuous_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkContinuous.CheckedChanged

        'Stack output
        If chkContinuous.Checked = True Then

            Continuous = True

        ElseIf chkContinuous.Checked = False Then

            Continuous = False

        End If

        'Disable output button
        If chkLetters.Checked = False And chkNumbers.Checked = False And chkSymbols.Checked = False Then

            btnCreate.Enabled = False

        Else

            btnCreate.Enabled = True

        End If

    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click

        ' Ultra Randomizer Output Generator
        ' Generates output using characters and values set in other procedures of the program.

        Try
            ' Only the first character of the text is tested here, and counts of 9000000 or more
            ' are turned away below. CharNum is a String, so the loop condition converts it to a
            ' number on every pass. Text that does not convert raises there, and the Catch shows
            ' the message.
            If Char.IsNumber(txtCharNum.Text) = True And Val(txtCharNum.Text) < 9000000 Then
                ' The two branches below pick characters in the same way; this one clears
                ' txtOutput first, and the Continuous branch appends to what is already there.
                If Continuous = False Then
                    Dim strCountInt As Int32
                    Dim ra As Int32

                    txtOutput.Clear()

                    ' The count rises only when a character is appended. A gap roll, or a roll for
                    ' an unchecked category, adds nothing and the loop rolls again, so the loop
                    ' ends only if at least one of Letters, Numbers or Symbols is True. A count of
                    ' 0 appends nothing and leaves the box just cleared.
                    While strCountInt < CharNum

                        ' Generates a random value for each generation of a character
                        ' This value decides what kind of character will actually be added to the output box.
                        ra = Int(SecureRnd() * 100 + 1)

                        ' Bands are tested in the order letters, symbols, numbers, so where a
                        ' moved edge makes bands overlap, the earlier test wins. With the defaults
                        ' each category owns 27 rolls here plus 2 in the low range below, 29 of
                        ' 100 each. The other 13 rolls (1, 4, 7, 10, 11, 12, 40 to 42, 70 to 72
                        ' and 100) append nothing.
                        If ra > ll And ra < lh Then
                            ' Generates a letter
                            If Letters = True Then

                                Call createChar(sender, e)
                                txtOutput.AppendText(rndChar)
                                strCountInt += 1

                            End If
                        ElseIf ra > sl And ra < sh Then
                            ' Generates a special character
                            If Symbols = True Then

                                Call createSymbol(sender, e)
                                txtOutput.AppendText(rndSym)
                                strCountInt += 1

                            End If
                        ElseIf ra > nl And ra < nh Then
                            ' Generates a number
                            If Numbers = True Then

                                ' Int(SecureRnd() * 9 + 1) gives 1 to 9, so this expression never
                                ' produces a 0; the Single is turned to text by AppendText's
                                ' String parameter.
                                txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                                strCountInt += 1

                            End If
                        Else
                            ' Rolls 1 to 11 always reach here, because ll is fixed. The pairs 2
                            ' and 3, 5 and 6, and 8 and 9 keep each checked category reachable
                            ' even when its bar narrows its main band to nothing, for example lh
                            ' at 13 or below.
                            If ra < ll Then
                                If ra > 1 And ra < 4 Then

                                    If Letters = True Then

                                        Call createChar(sender, e)
                                        txtOutput.AppendText(rndChar)
                                        strCountInt += 1

                                    End If

                                ElseIf ra > 4 And ra < 7 Then

                                    If Symbols = True Then

                                        Call createSymbol(sender, e)
                                        txtOutput.AppendText(rndSym)
                                        strCountInt += 1

                                    End If

                                ElseIf ra > 7 And ra < 10 Then

                                    If Numbers = True Then

                                        txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                                        strCountInt += 1

                                    End If

                                End If
                            End If
                        End If
                    End While
                ElseIf Continuous = True Then
                    Dim strCountStr As Int32

                    ' Same selection and counting as the branch above; nothing separates the new
                    ' characters from the existing text.
                    While strCountStr < CharNum

                        Dim rb As Int32 = Int(SecureRnd() * 100 + 1)

                        If rb > ll And rb < lh Then

                            If Letters = True Then

                                Call createChar(sender, e)
                                txtOutput.AppendText(rndChar)
                                strCountStr += 1

                            End If
                        ElseIf rb > sl And rb < sh Then

                            If Symbols = True Then

                                Call createSymbol(sender, e)
                                txtOutput.AppendText(rndSym)
                                strCountStr += 1

                            End If

                        ElseIf rb > nl And rb < nh Then

                            If Numbers = True Then

                                txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                                strCountStr += 1

                            End If

                        Else

                            If rb < ll Then

                                If rb > 1 And rb < 4 Then

                                    If Letters = True Then

                                        Call createChar(sender, e)
                                        txtOutput.AppendText(rndChar)
                                        strCountStr += 1

                                    End If

                                ElseIf rb > 4 And rb < 7 Then

                                    If Symbols = True Then

                                        Call createSymbol(sender, e)
                                        txtOutput.AppendText(rndSym)
                                        strCountStr += 1

                                    End If

                                ElseIf rb > 7 And rb < 10 Then

                                    If Numbers = True Then

                                        txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                                        strCountStr += 1

                                    End If

                                End If
                            End If
                        End If
                    End While
                End If

            ElseIf Val(txtCharNum.Text) >= 9000000 Then
                ' Val reads leading digits and ignores the rest, so text such as 9000000abc ends
                ' up here too.
                MessageBox.Show("That number is too big.")

            Else
                ' Also reached for negative counts, because the leading minus sign is not a digit.
                MessageBox.Show("That number cannot be used.")
            End If
        Catch ex As Exception
            ' A conversion error in the loop test lands here; when Continuous is False the box has
            ' already been cleared by then.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Returns txtOutput to plain defaults and drops its text; txtSample keeps its formatting
        ' for the next Apply or save.
        txtOutput.ResetText()
        txtOutput.BackColor = Color.White
        txtOutput.ForeColor = Color.Black
        txtOutput.Font = Control.DefaultFont
        txtOutput.TextAlign = HorizontalAlignment.Left

    End Sub

    ''' <summary>
    ''' At most one branch runs, tested in order. chkTags with chkHTML clear writes a styled .txt,
    ''' chkHTML writes an .html, and chkNoStyle with chkHTML clear writes plain text. With none of
    ''' these set, nothing is written and no message appears. Files go to the current working
    ''' directory, and styling comes from txtSample, so the file matches the sample even if Apply
    ''' was never pressed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        'This section compares if the contents of the output box will be saved in HTML or in Plain Text, then activates that section...
        If htmlfile = False And chkTags.Checked = True Then

            'Saving text with HTML tags.
            fileCount += 1

            ' Names are probed upward from fileCount. With output1.txt and output2.txt present and
            ' fileCount at 0, the count goes 1, 2, 3 and output3.txt is written; the next save
            ' then starts probing at 4.
            If File.Exists("output" + fileCount.ToString() + ".txt") Then

                Do Until File.Exists("output" + fileCount.ToString() + ".txt") = False

                    fileCount += 1

                Loop

            End If

            ' The name did not exist when probed, so opening in append mode creates a new file.
            Dim tf As New StreamWriter("output" + fileCount.ToString() + ".txt", True)

            ' Colors are written as #RRGGBB and the output text is HTML-encoded.
            tf.Write("<html><body bgcolor=""#" + (txtSample.BackColor.ToArgb() And &HFFFFFF).ToString("X6") + """><font color=""#" + (txtSample.ForeColor.ToArgb() And &HFFFFFF).ToString("X6") + """ face=""" + txtSample.Font.FontFamily.Name + """>" + "<p>")

            If txtSample.Font.Bold = True Then

                tf.Write("<strong>")

            End If

            If txtSample.Font.Italic = True Then

                tf.Write("<i>")

            End If

            If txtSample.Font.Underline = True Then

                tf.Write("<u>")

            End If

            If txtSample.Font.Strikeout = True Then

                tf.Write("<s>")

            End If

            'Write the contents of the Output box to this file.
            tf.Write(System.Net.WebUtility.HtmlEncode(txtOutput.Text) + "</body></html>")

            tf.Close()

            MessageBox.Show("Output has been saved in a text file.")

        ElseIf htmlfile = True Then

            'Saving HTML file...
            htmlfilecount += 1

            ' htmlfilecount probes .html names the same way on its own counter, so the first HTML
            ' file is output1.html even after several .txt saves.
            If File.Exists("output" + htmlfilecount.ToString() + ".html") Then

                Do Until File.Exists("output" + htmlfilecount.ToString() + ".html") = False

                    htmlfilecount += 1

                Loop

            End If

            Dim tf As New StreamWriter("output" + htmlfilecount.ToString() + ".html", True)

            ' Same header as the styled text branch, except that WriteLine puts each piece on its
            ' own line. Masking ToArgb with &HFFFFFF drops the alpha byte, and X6 pads to six hex
            ' digits: Color.Red gives &HFFFF0000, masked to &HFF0000 and written as #FF0000, and
            ' Color.Navy is written as #000080.
            tf.WriteLine("<html><body bgcolor=""#" + (txtSample.BackColor.ToArgb() And &HFFFFFF).ToString("X6") + """><font color=""#" + (txtSample.ForeColor.ToArgb() And &HFFFFFF).ToString("X6") + """ face=""" + txtSample.Font.FontFamily.Name + """>" + "<p>")

            If txtSample.Font.Bold = True Then

                tf.WriteLine("<strong>")

            End If

            If txtSample.Font.Italic = True Then

                tf.WriteLine("<i>")

            End If

            If txtSample.Font.Underline = True Then

                tf.WriteLine("<u>")

            End If

            If txtSample.Font.Strikeout = True Then

                tf.WriteLine("<s>")

            End If

            'Write the contents of the Output box to this file.
            tf.WriteLine(System.Net.WebUtility.HtmlEncode(txtOutput.Text) + "</body></html>")

            tf.Close()

            MessageBox.Show("Output has been saved in a HTML file.")


        ElseIf htmlfile = False And chkNoStyle.Checked = True Then

            'Writing non-styled text file...
            fileCount += 1

            ' Shares fileCount with the styled text branch, so both kinds of .txt file are
            ' numbered in one sequence and never overwrite each other.
            If File.Exists("output" + fileCount.ToString() + ".txt") Then

                Do Until File.Exists("output" + fileCount.ToString() + ".txt") = False

                    fileCount += 1

                Loop

            End If

            Dim tf2 As New StreamWriter("output" + fileCount.ToString() + ".txt", True)

            'Write the contents of the Output box to this file.
            tf2.Write(txtOutput.Text)

            tf2.Close()

            MessageBox.Show("Output has been saved in a text file.")

        End If

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        Dim loadFile As DialogResult = ofd.ShowDialog

        ' Only Cancel stops here; any other dialog result goes on to the existence check.
        If loadFile = DialogResult.Cancel Then

            Exit Sub

        Else

            If File.Exists(ofd.FileName) = False Then

                MessageBox.Show("File not found.")

            ElseIf File.Exists(ofd.FileName) = True Then

                ' The whole file is read into memory at once. Continuous chooses between replacing
                ' the box's text and appending to it, and in the append case nothing is placed
                ' between the old and new text.
                Dim sr As New StreamReader(ofd.FileName)

                If Continuous = False Then

                    txtOutput.Clear()

                    txtOutput.Text = sr.ReadToEnd

                ElseIf Continuous = True Then

                    txtOutput.AppendText(sr.ReadToEnd)

                End If

                sr.Close()

            End If

        End If

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim loadFile As DialogResult = ofd2.ShowDialog

        If loadFile = DialogResult.Cancel Then

            Exit Sub

        Else

            If File.Exists(ofd2.FileName) = False Then

                MessageBox.Show("File not found.")

            ElseIf File.Exists(ofd2.FileName) = True Then

                ' Unlike btnSave_Click, the target comes from ofd2 and must already exist. Opening
                ' in append mode keeps the file's earlier content, and two CRLF breaks set the
                ' output apart from it.
                Dim sw As New StreamWriter(ofd2.FileName, True)

                sw.Write(ControlChars.CrLf + ControlChars.CrLf + txtOutput.Text)

                sw.Close()

                MessageBox.Show("Output has been appended to selected file.")

            End If

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub createChar(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The result goes back through the rndChar field, not a return value, so callers append
        ' rndChar right after the call. With anycase False letters are lowercase, or uppercase
        ' while chkUp is checked.
        ' sender and e are not used.
        If anycase = True Then

            Dim ra As Int32

            ra = Int(SecureRnd() * 100 + 1)

            ' ra 1 to 49 picks lowercase and 50 to 100 uppercase.
            If ra < 50 Then

                ' rndNum from 1 to 26 selects the letter at that place in the alphabet, so 1 gives
                ' a, 3 gives c and 26 gives z; each letter has equal chance.
                rndNum = Int(SecureRnd() * 26 + 1)

                If rndNum = 1 Then

                    rndChar = "a"

                ElseIf rndNum = 2 Then

                    rndChar = "b"

                ElseIf rndNum = 3 Then

                    rndChar = "c"

                ElseIf rndNum = 4 Then

                    rndChar = "d"

                ElseIf rndNum = 5 Then

                    rndChar = "e"

                ElseIf rndNum = 6 Then

                    rndChar = "f"

                ElseIf rndNum = 7 Then

                    rndChar = "g"

                ElseIf rndNum = 8 Then

                    rndChar = "h"

                ElseIf rndNum = 9 Then

                    rndChar = "i"

                ElseIf rndNum = 10 Then

                    rndChar = "j"

                ElseIf rndNum = 11 Then

                    rndChar = "k"

                ElseIf rndNum = 12 Then

                    rndChar = "l"

                ElseIf rndNum = 13 Then

                    rndChar = "m"

                ElseIf rndNum = 14 Then

                    rndChar = "n"

                ElseIf rndNum = 15 Then

                    rndChar = "o"

                ElseIf rndNum = 16 Then

                    rndChar = "p"

                ElseIf rndNum = 17 Then

                    rndChar = "q"

                ElseIf rndNum = 18 Then

                    rndChar = "r"

                ElseIf rndNum = 19 Then

                    rndChar = "s"

                ElseIf rndNum = 20 Then

                    rndChar = "t"

                ElseIf rndNum = 21 Then

                    rndChar = "u"

                ElseIf rndNum = 22 Then

                    rndChar = "v"

                ElseIf rndNum = 23 Then

                    rndChar = "w"

                ElseIf rndNum = 24 Then

                    rndChar = "x"

                ElseIf rndNum = 25 Then

                    rndChar = "y"

                ElseIf rndNum = 26 Then

                    rndChar = "z"

                End If

            ElseIf ra >= 50 Then

                ' Same table as the lowercase branch, in capitals.
                rndNum = Int(SecureRnd() * 26 + 1)

                If rndNum = 1 Then

                    rndChar = "A"

                ElseIf rndNum = 2 Then

                    rndChar = "B"

                ElseIf rndNum = 3 Then

                    rndChar = "C"

                ElseIf rndNum = 4 Then

                    rndChar = "D"

                ElseIf rndNum = 5 Then

                    rndChar = "E"

                ElseIf rndNum = 6 Then

                    rndChar = "F"

                ElseIf rndNum = 7 Then

                    rndChar = "G"

                ElseIf rndNum = 8 Then

                    rndChar = "H"

                ElseIf rndNum = 9 Then

                    rndChar = "I"

                ElseIf rndNum = 10 Then

                    rndChar = "J"

                ElseIf rndNum = 11 Then

                    rndChar = "K"

                ElseIf rndNum = 12 Then

                    rndChar = "L"

                ElseIf rndNum = 13 Then

                    rndChar = "M"

                ElseIf rndNum = 14 Then

                    rndChar = "N"

                ElseIf rndNum = 15 Then

                    rndChar = "O"

                ElseIf rndNum = 16 Then

                    rndChar = "P"

                ElseIf rndNum = 17 Then

                    rndChar = "Q"

                ElseIf rndNum = 18 Then

                    rndChar = "R"

                ElseIf rndNum = 19 Then

                    rndChar = "S"

                ElseIf rndNum = 20 Then

                    rndChar = "T"

                ElseIf rndNum = 21 Then

                    rndChar = "U"

                ElseIf rndNum = 22 Then

                    rndChar = "V"

                ElseIf rndNum = 23 Then

                    rndChar = "W"

                ElseIf rndNum = 24 Then

                    rndChar = "X"

                ElseIf rndNum = 25 Then

                    rndChar = "Y"

                ElseIf rndNum = 26 Then

                    rndChar = "Z"

                End If

            End If

        ElseIf anycase = False Then

            rndNum = Int(SecureRnd() * 26 + 1)

            If rndNum = 1 Then

                rndChar = "a"

            ElseIf rndNum = 2 Then

                rndChar = "b"

            ElseIf rndNum = 3 Then

                rndChar = "c"

            ElseIf rndNum = 4 Then

                rndChar = "d"

            ElseIf rndNum = 5 Then

                rndChar = "e"

            ElseIf rndNum = 6 Then

                rndChar = "f"

            ElseIf rndNum = 7 Then

                rndChar = "g"

            ElseIf rndNum = 8 Then

                rndChar = "h"

            ElseIf rndNum = 9 Then

                rndChar = "i"

            ElseIf rndNum = 10 Then

                rndChar = "j"

            ElseIf rndNum = 11 Then

                rndChar = "k"

            ElseIf rndNum = 12 Then

                rndChar = "l"

            ElseIf rndNum = 13 Then

                rndChar = "m"

            ElseIf rndNum = 14 Then

                rndChar = "n"

            ElseIf rndNum = 15 Then

                rndChar = "o"

            ElseIf rndNum = 16 Then

                rndChar = "p"

            ElseIf rndNum = 17 Then

                rndChar = "q"

            ElseIf rndNum = 18 Then

                rndChar = "r"

            ElseIf rndNum = 19 Then

                rndChar = "s"

            ElseIf rndNum = 20 Then

                rndChar = "t"

            ElseIf rndNum = 21 Then

                rndChar = "u"

            ElseIf rndNum = 22 Then

                rndChar = "v"

            ElseIf rndNum = 23 Then

                rndChar = "w"

            ElseIf rndNum = 24 Then

                rndChar = "x"

            ElseIf rndNum = 25 Then

                rndChar = "y"

            ElseIf rndNum = 26 Then

                rndChar = "z"

            End If

            ' UCase runs after the table, so the lowercase pick decides which letter appears and
            ' chkUp only sets its case.
            If chkUp.Checked = True Then

                rndChar = UCase(rndChar)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Works like createChar: the pick goes back through rndSym, and rndNum is overwritten, as it
    ''' is in createChar.
    ''' </summary>
    Private Sub createSymbol(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' rndNum from 1 to 31 indexes the chain below, each symbol with chance 1 in 31; for
        ' example, 21 gives a backslash and 31 a question mark.
        rndNum = Int(SecureRnd() * 31 + 1)

        If rndNum = 1 Then

            rndSym = "`"

        ElseIf rndNum = 2 Then

            rndSym = "~"

        ElseIf rndNum = 3 Then

            rndSym = "!"

        ElseIf rndNum = 4 Then

            rndSym = "@"

        ElseIf rndNum = 5 Then

            rndSym = "#"

        ElseIf rndNum = 6 Then

            rndSym = "$"

        ElseIf rndNum = 7 Then

            rndSym = "%"

        ElseIf rndNum = 8 Then

            rndSym = "^"

        ElseIf rndNum = 9 Then

            rndSym = "&"

        ElseIf rndNum = 10 Then

            rndSym = "*"

        ElseIf rndNum = 11 Then

            rndSym = "("

        ElseIf rndNum = 12 Then

            rndSym = ")"

        ElseIf rndNum = 13 Then

            rndSym = "-"

        ElseIf rndNum = 14 Then

            rndSym = "_"

        ElseIf rndNum = 15 Then

            rndSym = "="

        ElseIf rndNum = 16 Then

            rndSym = "+"

        ElseIf rndNum = 17 Then

            rndSym = "["

        ElseIf rndNum = 18 Then

            rndSym = "{"

        ElseIf rndNum = 19 Then

            rndSym = "]"

        ElseIf rndNum = 20 Then

            rndSym = "}"

        ElseIf rndNum = 21 Then

            rndSym = "\"

        ElseIf rndNum = 22 Then

            rndSym = "|"

        ElseIf rndNum = 23 Then

            rndSym = ";"

        ElseIf rndNum = 24 Then

            rndSym = ":"

        ElseIf rndNum = 25 Then

            rndSym = "'"

        ElseIf rndNum = 26 Then

            rndSym = ","

        ElseIf rndNum = 27 Then

            rndSym = "<"

        ElseIf rndNum = 28 Then

            rndSym = "."

        ElseIf rndNum = 29 Then

            rndSym = ">"

        ElseIf rndNum = 30 Then

            rndSym = "/"

        ElseIf rndNum = 31 Then

            rndSym = "?"

        End If

    End Sub

    ''' <summary>
    ''' Only a change to chkUp runs this. When chkUp is cleared, casing follows chkLow or chkAny,
    ''' whichever is checked first in that order; if neither is checked, CharacterCasing keeps its
    ''' last value.
    ''' </summary>
    Private Sub chkUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUp.CheckedChanged

        If chkUp.Checked = True Then

            txtOutput.CharacterCasing = CharacterCasing.Upper

        ElseIf chkLow.Checked = True Then
            txtOutput.CharacterCasing = CharacterCasing.Lower

        ElseIf chkAny.Checked = True Then
            txtOutput.CharacterCasing = CharacterCasing.Normal

        End If

    End Sub

    ''' <summary>
    ''' Builds a 7-character code such as a4K-9bc. Position 3, counting from 0, is always a dash;
    ''' each other position is a letter for rolls 1 to 4 or a digit from 1 to 9 for rolls 6 to 9.
    ''' </summary>
    Private Sub btnHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHex.Click

        ' Hex Body

        If Continuous = False Then

            Dim intStep As Int32
            Dim ra As Integer

            txtOutput.Clear()

            While intStep < 7

                ra = Int(SecureRnd() * 9 + 1)

                If intStep = 3 Then

                    txtOutput.AppendText("-")
                    intStep += 1

                Else

                    ' A roll of 5 passes neither test, so nothing is appended and intStep stays
                    ' put, repeating the position. Letters and digits therefore each fill a
                    ' position with chance one half.
                    If ra < 5 Then

                        Call createChar(sender, e)
                        txtOutput.AppendText(rndChar)
                        intStep += 1

                    ElseIf ra > 5 Then

                        txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                        intStep += 1

                    End If

                End If

            End While

        ElseIf Continuous = True Then

            ' Same steps as above, appended directly after the existing text with no separator.
            Dim intStep2 As Int32

            While intStep2 < 7

                Dim ra As Integer = Int(SecureRnd() * 9 + 1)

                If intStep2 = 3 Then

                    txtOutput.AppendText("-")
                    intStep2 += 1

                Else

                    If ra < 5 Then

                        Call createChar(sender, e)
                        txtOutput.AppendText(rndChar)
                        intStep2 += 1


                    ElseIf ra > 5 Then

                        txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                        intStep2 += 1

                    End If

                End If

            End While

        End If

    End Sub

    ''' <summary>
    ''' Produces 8 characters as four digit-letter pairs, such as 3a7K1q9Z. createChar runs before
    ''' the digit is appended, but rndChar goes in after the digit, so each pair starts with the
    ''' digit. Letter case follows anycase and chkUp as in createChar.
    ''' </summary>
    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click

        If Continuous = False Then

            Dim intLoop As Int32 = 0

            txtOutput.Clear()

            Do

                Call createChar(sender, e)
                txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                txtOutput.AppendText(rndChar)
                ' intLoop starts at 0 and rises once per pass, so Loop Until intLoop = 4 runs
                ' exactly four passes.
                intLoop += 1

            Loop Until intLoop = 4

        Else

            Dim intLoop As Int32 = 0

            Do

                Call createChar(sender, e)
                txtOutput.AppendText(Int(SecureRnd() * 9 + 1))
                txtOutput.AppendText(rndChar)
                intLoop += 1

            Loop Until intLoop = 4

        End If

    End Sub

    Private Sub btnWTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWTF.Click

        ' Setting the controls from code raises their own handlers, which is how CharNum and the
        ' category flags are updated before btnCreate_Click is called directly. Refresh repaints
        ' the count box before the 9000-character run holds up the form. Checking chkUp also
        ' switches txtOutput to uppercase through chkUp_CheckedChanged.
        txtCharNum.Text = "9000"
        txtCharNum.Refresh()
        chkLetters.Checked = True
        chkNumbers.Checked = True
        chkSymbols.Checked = True
        chkUp.Checked = True
        btnCreate_Click(sender, e)


    End Sub

    Private Sub cjkAny_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        txtOutput.CharacterCasing = CharacterCasing.Normal
        anycase = True

    End Sub

    Private Sub btnAd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAd.Click

        ' Stopping 8 short of Stylize (GroupBox6) and at the top of "Chance for:" (Label3) cuts off
        ' Stylize and the chance bars; reaching 8 past Stylize's right and bottom edges shows them.
        ' The sizes come from the controls, so they follow the form's scaling. grpSettings was
        ' added to the form first, so it is frontmost and covers the Presets, Options and Output
        ' boxes while enlarged.
        If grpSettings.Width <> GroupBox6.Right + 8 Then

            ' Any width other than the enlarged one counts as the small state, so the next click
            ' enlarges. Only an exact match with GroupBox6.Right + 8 shrinks the group back.
            grpSettings.Width = GroupBox6.Right + 8
            grpSettings.Height = GroupBox6.Bottom + 8

        ElseIf grpSettings.Width = GroupBox6.Right + 8 Then

            grpSettings.Width = GroupBox6.Left - 8
            grpSettings.Height = Label3.Top

        End If

    End Sub


    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        Dim FR As DialogResult

        ' The font dialog's ShowColor setting lets the same dialog set the sample's text color.
        FR = Fd.ShowDialog()

        ' Any result but Cancel applies the pick, and only txtSample changes here. txtOutput
        ' follows only when btnApply is pressed, and btnSave_Click reads these values directly.
        If FR <> DialogResult.Cancel Then

            With txtSample

                .Font = Fd.Font
                .ForeColor = Fd.Color

            End With

        End If

    End Sub

    Private Sub btnBGColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBGColor.Click

        Dim CR As DialogResult

        CR = Cd.ShowDialog

        ' Like btnFont_Click, this changes only the sample's background; btnApply_Click and
        ' btnSave_Click pick it up from txtSample.
        If CR <> DialogResult.Cancel Then

            With txtSample

                .BackColor = Cd.Color

            End With

        End If

    End Sub

    Private Sub Alignment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alignment.SelectedIndexChanged

        ' txtSample takes ContentAlignment values, and the Middle row is used for each choice.
        ' btnApply_Click maps the same three strings to HorizontalAlignment for txtOutput.
        If Alignment.Text = "Left" Then

            txtSample.TextAlign = ContentAlignment.MiddleLeft
            btnApply.Enabled = True

        ElseIf Alignment.Text = "Right" Then

            txtSample.TextAlign = ContentAlignment.MiddleRight
            btnApply.Enabled = True

        ElseIf Alignment.Text = "Center" Then

            txtSample.TextAlign = ContentAlignment.MiddleCenter
            btnApply.Enabled = True

        End If

    End Sub

    Private Sub Alignment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alignment.TextChanged

        ' Typed text other than the three names disables Apply, so the Apply state does not depend
        ' only on SelectedIndexChanged.
        If Alignment.Text <> "Left" And Alignment.Text <> "Right" And Alignment.Text <> "Center" Then

            btnApply.Enabled = False

        Else

            btnApply.Enabled = True

        End If

    End Sub

    Private Sub chkHTML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHTML.CheckedChanged

        ' htmlfile True sends btnSave_Click to the .html branch ahead of chkTags and chkNoStyle.
        If chkHTML.Checked = True Then

            htmlfile = True

        Else

            htmlfile = False

        End If

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        'This sub will apply formatting to the textbox.
        With txtOutput

            ' The Font object and colors are taken from txtSample as they are at this moment;
            ' later sample changes need another Apply.
            .BackColor = txtSample.BackColor
            .ForeColor = txtSample.ForeColor
            .Font = txtSample.Font

            ' If Alignment.Text is none of the three names, TextAlign stays as it was while colors
            ' and font still change.
            If Alignment.Text = "Left" Then

                .TextAlign = HorizontalAlignment.Left

            ElseIf Alignment.Text = "Right" Then

                .TextAlign = HorizontalAlignment.Right

            ElseIf Alignment.Text = "Center" Then

                .TextAlign = HorizontalAlignment.Center

            End If

        End With

    End Sub

    Private Sub lcBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcBar.Scroll

        ' Moving lcBar to 60 widens letters to 13 to 59. Because letters are tested first, numbers
        ' then get only rolls 60 to 69 plus 8 and 9, and letters take 49 of the 100 rolls.
        lh = lcBar.Value

    End Sub

    Private Sub ncBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles ncBar.Scroll

        ' Raising nh past sl widens numbers only up to 72, because rolls above sl are tested for
        ' symbols first. For example, nh = 90 gives numbers 43 to 72 while symbols keep 73 to 99.
        nh = ncBar.Value

    End Sub

    Private Sub scBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles scBar.Scroll

        ' Lowering sh shrinks symbols to 73 up to sh minus 1 and turns the rolls from sh to 100
        ' into gaps. With sh at 73 or below, symbols come only from rolls 5 and 6.
        sh = scBar.Value

    End Sub

    Private Sub chkAny_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAny.CheckedChanged

        ' With anycase False, createChar returns lowercase letters, or uppercase under chkUp.
        If chkAny.Checked = True Then

            txtOutput.CharacterCasing = CharacterCasing.Normal
            anycase = True

        ElseIf chkAny.Checked = False Then

            ' Clearing the box changes only anycase; txtOutput's CharacterCasing stays as it was.
            anycase = False

        End If

    End Sub

End Class
