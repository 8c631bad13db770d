' Lets the user browse installed font families, narrow them by available style or by a name
' search, and preview one at a chosen style and size. LoadFonts creates the fonts collection and
' rebuilds ListBox1, and FilterFonts reads that same collection, so LoadFonts has to run before
' any search. Selection, style and size changes all go to UpdateFontPreview. UpdateFontPreview and
' the batch preview build each Font with a style from AvailableStyle, so a family without the
' requested style still gets a usable one. The remaining buttons act on the rows ListBox1
' currently shows: saving, sorting, copying, batch previewing and exporting the preview as a PNG.
' One more button toggles names in an in-memory favorites list.
Imports System.Drawing.Text
Imports System.IO
Imports System.Drawing.Imaging

Public Class Form1
    ''' <summary>
    ''' Set by LoadFonts and enumerated by FilterFonts, so a search depends on LoadFonts having run
    ''' first.
    ''' </summary>
    Private fonts As InstalledFontCollection
    ''' <summary>
    ''' Favorite family names, each held at most once because ButtonFavorite_Click adds a name only
    ''' when it is absent; the list lives only in memory, so it starts empty on every run.
    ''' </summary>
    Private favoriteFonts As New List(Of String)

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFonts()
        ' Setting SelectedIndex inside InitializeFontStyles raises ComboBox1_SelectedIndexChanged,
        ' so UpdateFontPreview already runs here and, with no row selected yet, takes its reset
        ' branch.
        InitializeFontStyles()
        ' The bounds are set before Value because NumericUpDown rejects a Value outside
        ' Minimum..Maximum; changing Value also raises ValueChanged and refreshes the preview.
        NumericUpDown1.Minimum = 8
        NumericUpDown1.Maximum = 72
        NumericUpDown1.Value = 16
        Label2.Text = String.Empty
        LoadFavoriteFonts()

    End Sub
    ''' <summary>
    ''' Each checked style box adds the name again when the family has that style, so with all three
    ''' boxes checked a family having Regular, Bold and Italic appears three times, and with no box
    ''' checked the list ends empty.
    ''' </summary>
    Private Sub LoadFonts()
        ListBox1.Items.Clear()
        fonts = New InstalledFontCollection()

        For Each fontFamily As FontFamily In fonts.Families
            ' Verifica los estilos disponibles de la fuente
            If CheckBoxRegular.Checked AndAlso fontFamily.IsStyleAvailable(FontStyle.Regular) Then
                ListBox1.Items.Add(fontFamily.Name)
            End If
            If CheckBoxBold.Checked AndAlso fontFamily.IsStyleAvailable(FontStyle.Bold) Then
                ListBox1.Items.Add(fontFamily.Name)
            End If
            If CheckBoxItalic.Checked AndAlso fontFamily.IsStyleAvailable(FontStyle.Italic) Then
                ListBox1.Items.Add(fontFamily.Name)
            End If
        Next
    End Sub

    Private Sub InitializeFontStyles()
        ComboBox1.Items.Add("Regular")
        ComboBox1.Items.Add("Bold")
        ComboBox1.Items.Add("Italic")
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FilterFonts(TextBox1.Text)
    End Sub
    ''' <summary>
    ''' A case-insensitive substring test on lowercased names that ignores the style boxes and adds
    ''' each family at most once; an empty term matches every name, and "ari" keeps "Arial".
    ''' </summary>
    Private Sub FilterFonts(searchTerm As String)
        ListBox1.Items.Clear()
        For Each fontFamily As FontFamily In fonts.Families
            If fontFamily.Name.ToLower().Contains(searchTerm.ToLower()) Then
                ListBox1.Items.Add(fontFamily.Name)
            End If
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        UpdateFontPreview()
    End Sub

    Private Sub UpdateFontPreview()
        ' With no row selected, the null-conditional yields Nothing, which sends the method to the
        ' reset branch below.
        Dim selectedFont As String = ListBox1.SelectedItem?.ToString()
        Dim selectedStyle As FontStyle = FontStyle.Regular

        ' Any combo text other than Bold or Italic, Regular included, keeps the Regular default.
        If ComboBox1.SelectedItem IsNot Nothing Then
            Select Case ComboBox1.SelectedItem.ToString()
                Case "Bold"
                    selectedStyle = FontStyle.Bold
                Case "Italic"
                    selectedStyle = FontStyle.Italic
            End Select
        End If

        If Not String.IsNullOrEmpty(selectedFont) Then
            ' TextBox2 gets this same Font instance, so both controls always show the chosen
            ' family, style and size together. A style that the family lacks gives way to one it has.
            selectedStyle = AvailableStyle(selectedFont, selectedStyle)
            ' Convert.ToInt32 rounds the decimal size to whole points, e.g. 16 stays 16 while 12.5
            ' would become 12; the NumericUpDown bounds keep it between 8 and 72.
            Label1.Font = New Font(selectedFont, Convert.ToInt32(NumericUpDown1.Value), selectedStyle)
            Label1.Text = "The quick brown fox jumps over the lazy dog."
            ' Shows the style after the fallback, which can differ from the ComboBox1 text when
            ' the family lacks the chosen style.
            Label2.Text = $"Font: {selectedFont}, Style: {selectedStyle}, Size: {NumericUpDown1.Value}"
            TextBox2.Font = Label1.Font


            ' Update style preview labels
            LabelNormal.Font = New Font(selectedFont, 16, AvailableStyle(selectedFont, FontStyle.Regular))
            LabelBold.Font = New Font(selectedFont, 16, AvailableStyle(selectedFont, FontStyle.Bold))
            LabelItalic.Font = New Font(selectedFont, 16, AvailableStyle(selectedFont, FontStyle.Italic))
            LabelNormal.Text = "Normal Style Sample"
            LabelBold.Text = "Bold Style Sample"
            LabelItalic.Text = "Italic Style Sample"
        Else
            ' This branch leaves TextBox2.Font and Label1.ForeColor as they were.
            Label1.Font = New Font("Arial", 16)
            Label1.Text = String.Empty
            Label2.Text = String.Empty
            LabelNormal.Text = ""
            LabelBold.Text = ""
            LabelItalic.Text = ""
        End If
    End Sub

    ' The Font constructor throws for a style that the family lacks, so such a style gives way
    ' to the first of Regular, Bold and Italic that the family has, else to Bold Italic.
    Private Function AvailableStyle(familyName As String, style As FontStyle) As FontStyle
        ' The family is disposed when the Using block ends. The requested style is tried first, so
        ' it comes back unchanged when present. Example: asking for Italic on a family that has
        ' only Bold fails Italic and Regular, then returns Bold.
        Using family As New FontFamily(familyName)
            For Each candidate In {style, FontStyle.Regular, FontStyle.Bold, FontStyle.Italic}
                If family.IsStyleAvailable(candidate) Then Return candidate
            Next
        End Using
        ' Reached only when the family reports none of the four candidates as available.
        Return FontStyle.Bold Or FontStyle.Italic
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SaveFontsToFile()
    End Sub
    Private Sub SaveFontsToFile()
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        saveFileDialog.Title = "Save Font List"

        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ' StreamWriter overwrites an existing file and writes the rows ListBox1 holds now, one
            ' name per line, so a filtered, sorted or duplicated list is saved exactly as shown.
            Using writer As New StreamWriter(saveFileDialog.FileName)
                For Each item As Object In ListBox1.Items
                    writer.WriteLine(item.ToString())
                Next
            End Using
            MessageBox.Show("Font list saved successfully!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Clearing raises TextChanged, which lists every family through FilterFonts; LoadFonts
        ' then replaces that with the style-filtered list, so it must run second. An already empty
        ' TextBox1 raises no TextChanged.
        TextBox1.Clear()
        LoadFonts()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Sorts only the rows shown, using the default culture-aware string comparison; rebuilding
        ' the items drops the selection, and duplicate names end up next to each other.
        Dim sortedFonts As List(Of String) = ListBox1.Items.Cast(Of String).OrderBy(Function(f) f).ToList()
        ListBox1.Items.Clear()
        For Each font As String In sortedFonts
            ListBox1.Items.Add(font)
        Next
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If ListBox1.SelectedItems.Count > 0 Then
            Dim selectedFonts As New List(Of String)

            For Each item In ListBox1.SelectedItems
                selectedFonts.Add(item)
            Next
            ' Joins the selected names one per line in the order ListBox1 holds them.
            Clipboard.SetText(String.Join(Environment.NewLine, selectedFonts))
            MessageBox.Show("Font names copied to clipboard!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Please select at least one font to copy.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        UpdateFontPreview()
    End Sub

    Private Sub ButtonColorPicker_Click(sender As Object, e As EventArgs) Handles ButtonColorPicker.Click
        Dim colorDialog As New ColorDialog()
        If colorDialog.ShowDialog() = DialogResult.OK Then
            ' Only Label1 takes this color; ButtonExport_Click draws in black regardless, and
            ' Button6_Click resets it.
            Label1.ForeColor = colorDialog.Color
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Clear all selections in the ListBox
        ListBox1.ClearSelected()

        ' Reset the font preview to default settings
        Label1.Font = New Font("Arial", 16)
        Label1.ForeColor = Color.Black
        ' ClearSelected raises SelectedIndexChanged when a row was selected, and UpdateFontPreview
        ' then blanks Label1 and Label2, so the sample text must be set after it.
        Label1.Text = "The quick brown fox jumps over the lazy dog."
        ' Fixed text that does not read ComboBox1 or NumericUpDown1.
        Label2.Text = "Font: Arial, Style: Regular, Size: 16"

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            ' Uses the raw ComboBox1 text rather than the AvailableStyle fallback, so it can name
            ' a style Label2 does not show.
            Dim fontInfo As String = $"Font: {ListBox1.SelectedItem.ToString()}, Style: {ComboBox1.SelectedItem.ToString()}, Size: {NumericUpDown1.Value}"
            Dim saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            saveFileDialog.Title = "Save Font Information"

            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' WriteAllText replaces any content already in the file.
                File.WriteAllText(saveFileDialog.FileName, fontInfo)
                MessageBox.Show("Font information saved successfully!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub ButtonBatchPreview_Click(sender As Object, e As EventArgs) Handles ButtonBatchPreview.Click
        If ListBox1.SelectedItems.Count > 0 Then
            Dim previewForm As New Form()
            previewForm.Text = "Batch Font Preview"

            ' AutoScroll lets samples that do not fit in the 400 by 300 client area be scrolled
            ' into view.
            Dim flowLayoutPanel As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True}
            For Each selectedFont In ListBox1.SelectedItems
                ' Every batch sample uses 16 point Regular, or the style that a family without
                ' Regular has, not the chosen style or size.
                Dim fontLabel As New Label() With {
                .Text = "The quick brown fox jumps over the lazy dog.",
                .Font = New Font(selectedFont.ToString(), 16, AvailableStyle(selectedFont.ToString(), FontStyle.Regular)),
                .AutoSize = True
            }
                flowLayoutPanel.Controls.Add(fontLabel)
            Next

            previewForm.Controls.Add(flowLayoutPanel)
            previewForm.ClientSize = New Size(400, 300)
            ' ShowDialog blocks until the window closes; Dispose then releases the form and the
            ' panel and labels it contains.
            previewForm.ShowDialog()
            previewForm.Dispose()
        Else
            MessageBox.Show("Please select one or more fonts for a batch preview.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpdateFontPreview()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        FilterFonts(TextBox1.Text)
    End Sub

    Private Sub ButtonExport_Click(sender As Object, e As EventArgs) Handles ButtonExport.Click
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Filter = "PNG Image|*.png"
        saveFileDialog.Title = "Save Font Preview as Image"

        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ' The canvas is fixed at 1209 by 100 pixels with text starting at (10, 30), so a long
            ' sample or large size is cut at the right or bottom edge; after the reset branch
            ' empties Label1.Text the image is plain white.
            Using bmp As New Bitmap(1209, 100)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)

                    g.DrawString(Label1.Text, Label1.Font, Brushes.Black, New PointF(10, 30))
                End Using
                ' The Graphics has already been disposed here, so all drawing has finished before
                ' the bitmap is written.
                bmp.Save(saveFileDialog.FileName, ImageFormat.Png)

            End Using
            MessageBox.Show("Font preview saved as image successfully!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the favorites box from favoriteFonts on each call instead of editing single rows.
    ''' </summary>
    Private Sub LoadFavoriteFonts()
        ListBoxFavorites.Items.Clear()
        For Each favoriteFont As String In favoriteFonts
            ListBoxFavorites.Items.Add(favoriteFont)
        Next
    End Sub

    Private Sub ButtonFavorite_Click(sender As Object, e As EventArgs) Handles ButtonFavorite.Click
        Dim selectedFont As String = ListBox1.SelectedItem?.ToString()
        If String.IsNullOrEmpty(selectedFont) Then
            MessageBox.Show("Please select a font first.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' List.Contains compares names exactly, case included, so each click toggles the
            ' selected name in or out of favorites.
            If favoriteFonts.Contains(selectedFont) Then
                favoriteFonts.Remove(selectedFont)
                MessageBox.Show($"{selectedFont} has been removed from favorites.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                favoriteFonts.Add(selectedFont)
                MessageBox.Show($"{selectedFont} has been added to favorites.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            LoadFavoriteFonts()
        End If

    End Sub

End Class
