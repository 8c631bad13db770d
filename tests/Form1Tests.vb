Imports System.Drawing.Text
Imports System.IO
Imports System.Reflection

' Drives the real Form1 as a user would. Mono's dialogs are managed forms, so each test answers
' them from a timer while the pressed button waits for them to close.
Public Class Form1Tests
    ''' <summary>
    ''' Expected preview text; the main preview label and each batch preview label must show exactly
    ''' this string.
    ''' </summary>
    Private Const Sample As String = "The quick brown fox jumps over the lazy dog."

    ''' <summary>
    ''' Shows the form and pumps pending messages once, so load-time handlers have run before a test
    ''' reads any control; each caller disposes the form through Using.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Filters the list to the DejaVu families first, then adds each name to the selection. IndexOf
    ''' gives -1 for a name not in the list, and SetSelected then throws, so each name must be an
    ''' installed family that matches the filter.
    ''' </summary>
    Private Shared Sub Pick(form As Form1, ParamArray names As String())
        form.TextBox1.Text = "DejaVu"
        For Each name In names
            form.ListBox1.SetSelected(form.ListBox1.Items.IndexOf(name), True)
        Next
    End Sub

    ' Runs act, answering each modal window that opens with the next of answers (closing it
    ' when none is left), and returns the windows' captions in order.
    Private Shared Function Answer(act As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        ' Holds one caption per dialog, in the order each dialog was first seen. HashSet.Add
        ' returns False for a form it already holds, so a dialog still open on a later tick is not
        ' answered again.
        Dim captions As New List(Of String)
        Dim seen As New HashSet(Of Form)
        ' This Windows Forms timer ticks on the UI thread, so it only fires while the modal loop
        ' started by act is pumping messages. Using stops and disposes it once act returns.
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' ToList snapshots the matches before any dialog is answered, because
                    ' answering closes forms and changes OpenForms. Modal excludes the main form.
                    For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso seen.Add(f)).ToList()
                        captions.Add(dialog.Text)
                        ' captions has just grown, so Count - 1 indexes the answer for this
                        ' dialog. With one answer, the first dialog gets answers(0) and a
                        ' following message box is simply closed.
                        If captions.Count <= answers.Length Then answers(captions.Count - 1)(dialog) Else dialog.Close()
                    Next
                End Sub
            timer.Start()
            act()
        End Using
        ' act has returned by now, so every dialog it opened has closed.
        Return captions
    End Function

    ''' <summary>
    ''' Types the path into the dialog's editable combo box (DropDown style, not DropDownList) and
    ''' presses its accept button.
    ''' </summary>
    Private Shared Function SaveAs(path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   CType(dialog.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Private Shared Function NewFile(extension As String) As String
        ' A new GUID in each name gives every test its own file in the temp folder.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
    End Function

    Private Shared Function Families() As String()
        ' Keeps the collection's order, because the tests compare list contents in order.
        Return New InstalledFontCollection().Families.Select(Function(f) f.Name).ToArray()
    End Function

    <Fact>
    Sub StartShowsTheMainWindow()
        Using form = Open()
            Assert.Equal("Fonts Enum 0.01", form.Text)
            Assert.NotNull(form.Icon)
            ' Comparing with the designer resource and also requiring non-empty text stops the
            ' check passing as "" equals "".
            Assert.Equal(New ComponentModel.ComponentResourceManager(GetType(Form1)).GetString("TextBox2.Text"), form.TextBox2.Text)
            Assert.NotEmpty(form.TextBox2.Text)
            Assert.Equal({"Regular", "Bold", "Italic"}, form.ComboBox1.Items.Cast(Of String))
            Assert.Equal("Regular", form.ComboBox1.SelectedItem)
            ' Decimal literals, since NumericUpDown exposes Decimal; the order is value, minimum,
            ' maximum.
            Assert.Equal({16D, 8D, 72D}, {form.NumericUpDown1.Value, form.NumericUpDown1.Minimum, form.NumericUpDown1.Maximum})
        End Using
    End Sub

    <Fact>
    Sub ClearListsEachFamilyOnceForEveryTickedStyle()
        Using form = Open()
            ' Filter text is set first to show that Button3 empties it.
            form.TextBox1.Text = "x"
            form.CheckBoxRegular.Checked = True
            form.CheckBoxItalic.Checked = True
            form.Button3.PerformClick()
            ' Each family appears once for each ticked style it supports, in collection order: a
            ' family with both Regular and Italic appears twice, one with only Regular once.
            Dim expected = New InstalledFontCollection().Families.SelectMany(
                Function(f) {FontStyle.Regular, FontStyle.Italic}.Where(Function(s) f.IsStyleAvailable(s)).Select(Function(s) f.Name))
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal(expected, form.ListBox1.Items.Cast(Of String))

            form.CheckBoxRegular.Checked = False
            form.CheckBoxItalic.Checked = False
            ' With no style ticked the list must be empty.
            form.Button3.PerformClick()
            Assert.Empty(form.ListBox1.Items)
        End Using
    End Sub

    <Fact>
    Sub FilterListsFamiliesHoldingTheTextInAnyCase()
        Using form = Open()
            ' No button press is needed: the list must follow the text as it changes, matching
            ' names case-insensitively.
            form.TextBox1.Text = "dejavu s"
            Assert.Contains("DejaVu Sans", form.ListBox1.Items.Cast(Of String))
            Assert.Equal(Families().Where(Function(f) f.ToLower().Contains("dejavu s")), form.ListBox1.Items.Cast(Of String))

            form.TextBox1.Text = ""
            ' The list is cleared by hand so the assertion shows Button1 refilling it with every
            ' family.
            form.ListBox1.Items.Clear()
            form.Button1.PerformClick()
            Assert.Equal(Families(), form.ListBox1.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Sub PreviewShowsTheFamilyInTheChosenStyleAndSize()
        Using form = Open()
            Pick(form, "DejaVu Serif")
            form.NumericUpDown1.Value = 20
            Assert.Equal(20.0F, form.Label1.Font.Size)
            form.ComboBox1.SelectedItem = "Italic"
            Assert.Equal(Sample, form.Label1.Text)
            Assert.Equal({"DejaVu Serif", "Italic", "20"}, {form.Label1.Font.Name, form.Label1.Font.Style.ToString(), form.Label1.Font.Size.ToString()})
            Assert.Equal("Font: DejaVu Serif, Style: Italic, Size: 20", form.Label2.Text)
            ' Same instance, not merely an equal font.
            Assert.Same(form.Label1.Font, form.TextBox2.Font)
            ' The three style sample labels keep size 16 and their own style whatever size and
            ' style are chosen.
            For Each pair In {(form.LabelNormal, FontStyle.Regular), (form.LabelBold, FontStyle.Bold), (form.LabelItalic, FontStyle.Italic)}
                Assert.Equal(("DejaVu Serif", 16.0F, pair.Item2), (pair.Item1.Font.Name, pair.Item1.Font.Size, pair.Item1.Font.Style))
            Next

            form.ListBox1.ClearSelected()
            ' Clearing the selection must blank the preview, the info line and the style samples.
            Assert.Equal({"", "", ""}, {form.Label1.Text, form.Label2.Text, form.LabelBold.Text})
        End Using
    End Sub

    <Fact>
    Sub SaveFontsWritesTheListAsShown()
        Using form = Open()
            form.TextBox1.Text = "DejaVu"
            Dim file = NewFile(".txt")
            ' The save dialog is answered; the Info box that follows is closed.
            Assert.Equal({"Save Font List", "Info"}, Answer(AddressOf form.Button2.PerformClick, SaveAs(file)))
            ' Lines must match the filtered list items one for one, in order.
            Assert.Equal(form.ListBox1.Items.Cast(Of String), IO.File.ReadAllLines(file))
        End Using
    End Sub

    <Fact>
    Sub CopyPutsTheSelectedNamesOnTheClipboard()
        Using form = Open()
            Pick(form, "DejaVu Sans", "DejaVu Serif")
            Assert.Equal({"Info"}, Answer(AddressOf form.Button5.PerformClick))
            ' The joined names are split on NewLine and sorted, so the order of the lines does not
            ' matter.
            Assert.Equal({"DejaVu Sans", "DejaVu Serif"}, Clipboard.GetText().Split({Environment.NewLine}, StringSplitOptions.None).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Sub ResetReturnsThePreviewToArial16InBlack()
        Using form = Open()
            Pick(form, "DejaVu Serif")
            ' The colour is changed directly so the reset to black can be observed.
            form.Label1.ForeColor = Color.Red
            form.Button6.PerformClick()
            Assert.Empty(form.ListBox1.SelectedItems)
            Assert.Equal((16.0F, Color.Black, Sample), (form.Label1.Font.Size, form.Label1.ForeColor, form.Label1.Text))
            Assert.Equal("Font: Arial, Style: Regular, Size: 16", form.Label2.Text)
        End Using
    End Sub

    <Fact>
    Sub SaveWritesTheFontInformation()
        Using form = Open()
            Pick(form, "DejaVu Sans")
            form.ComboBox1.SelectedItem = "Bold"
            form.NumericUpDown1.Value = 12
            Dim file = NewFile(".txt")
            Assert.Equal({"Save Font Information", "Info"}, Answer(AddressOf form.Button7.PerformClick, SaveAs(file)))
            ' ReadAllText compares the whole file, so no trailing line break is allowed.
            Assert.Equal("Font: DejaVu Sans, Style: Bold, Size: 12", IO.File.ReadAllText(file))
        End Using
    End Sub

    <Fact>
    Sub ColorSetsThePreviewTextColour()
        Using form = Open()
            Dim chosen As Color
            Answer(AddressOf form.ButtonColorPicker.PerformClick,
                   Sub(dialog)
                       ' Clicks a base colour swatch, then reads the colour that the dialog shows.
                       Dim swatch = dialog.Controls.Cast(Of Control).First(Function(c) c.GetType().Name = "BaseColorControl").Controls(16)
                       ' OnClick is protected, so reflection is used to raise it.
                       GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(swatch, {EventArgs.Empty})
                       chosen = dialog.Controls.OfType(Of Panel).Last().BackColor
                       dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                   End Sub)
            ' Guards against the swatch giving the default black, which would make the next check
            ' pass without any change.
            Assert.NotEqual(Color.Black.ToArgb(), chosen.ToArgb())
            Assert.Equal(chosen.ToArgb(), form.Label1.ForeColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Sub BatchShowsOneSampleForEachSelectedFamily()
        Using form = Open()
            Pick(form, "DejaVu Sans", "DejaVu Serif")
            Dim labels As New List(Of Label)
            Dim captions = Answer(AddressOf form.ButtonBatchPreview.PerformClick,
                                  Sub(dialog)
                                      ' Labels are collected while the dialog is still open, then
                                      ' it is closed by hand.
                                      labels.AddRange(dialog.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Label))
                                      dialog.Close()
                                  End Sub)
            Assert.Equal({"Batch Font Preview"}, captions)
            ' Sorted by name, so the order of the samples does not matter.
            Assert.Equal({"DejaVu Sans", "DejaVu Serif"}, labels.Select(Function(l) l.Font.Name).OrderBy(Function(n) n))
            Assert.All(labels, Sub(l) Assert.Equal(Sample, l.Text))
        End Using
    End Sub

    <Fact>
    Sub ExportSavesThePreviewAsPng()
        Using form = Open()
            Pick(form, "DejaVu Sans")
            Dim file = NewFile(".png")
            Assert.Equal({"Save Font Preview as Image", "Info"}, Answer(AddressOf form.ButtonExport.PerformClick, SaveAs(file)))
            Using image As New Bitmap(file)
                Assert.Equal(New Size(1209, 100), image.Size)
                ' Index i maps to column i Mod 1209 and row i \ 1209, so i = 1210 is pixel (1, 1).
                ' At least one pixel darker than half brightness shows that text was drawn.
                Assert.Contains(Enumerable.Range(0, 1209 * 100).Select(Function(i) image.GetPixel(i Mod 1209, i \ 1209).GetBrightness()), Function(b) b < 0.5)
            End Using
        End Using
    End Sub

    <Fact>
    Sub FavoritesAddsThenRemovesTheSelectedFamily()
        Using form = Open()
            Pick(form, "DejaVu Sans")
            ' The first click adds the family and shows an Info box.
            Assert.Equal({"Info"}, Answer(AddressOf form.ButtonFavorite.PerformClick))
            Assert.Equal({"DejaVu Sans"}, form.ListBoxFavorites.Items.Cast(Of String))

            ' A second click on the same family removes it; whatever box it shows is closed.
            Answer(AddressOf form.ButtonFavorite.PerformClick)
            Assert.Empty(form.ListBoxFavorites.Items)
        End Using
    End Sub

    <Fact>
    Sub WithNothingSelectedTheButtonsWarnOrDoNothing()
        Using form = Open()
            form.TextBox1.Text = "DejaVu"
            ' Nothing is selected. Copy warns, batch preview reports an error, favourites shows
            ' Info and adds nothing, and saving information opens no dialog at all.
            Assert.Equal({"Warning"}, Answer(AddressOf form.Button5.PerformClick))
            Assert.Equal({"Error"}, Answer(AddressOf form.ButtonBatchPreview.PerformClick))
            Assert.Equal({"Info"}, Answer(AddressOf form.ButtonFavorite.PerformClick))
            Assert.Empty(form.ListBoxFavorites.Items)
            Assert.Empty(Answer(AddressOf form.Button7.PerformClick))
        End Using
    End Sub
End Class
