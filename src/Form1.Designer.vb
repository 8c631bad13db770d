<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonColorPicker = New System.Windows.Forms.Button()
        Me.ButtonBatchPreview = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxRegular = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic = New System.Windows.Forms.CheckBox()
        Me.LabelNormal = New System.Windows.Forms.Label()
        Me.LabelBold = New System.Windows.Forms.Label()
        Me.LabelItalic = New System.Windows.Forms.Label()
        Me.ButtonExport = New System.Windows.Forms.Button()
        Me.ButtonFavorite = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ListBoxFavorites = New System.Windows.Forms.ListBox()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Location = New System.Drawing.Point(12, 110)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(350, 324)
        Me.ListBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 20)
        Me.Label1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.Location = New System.Drawing.Point(11, 431)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Load Fonts"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.Location = New System.Drawing.Point(126, 431)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(109, 30)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Save Fonts"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(368, 110)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(109, 28)
        Me.ComboBox1.TabIndex = 7
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(368, 144)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(109, 27)
        Me.NumericUpDown1.TabIndex = 8
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Location = New System.Drawing.Point(368, 495)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(109, 30)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Location = New System.Drawing.Point(1060, 357)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(109, 30)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Sort"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Location = New System.Drawing.Point(368, 285)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(109, 30)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Copy"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.Location = New System.Drawing.Point(368, 321)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(109, 30)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Reset"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.Location = New System.Drawing.Point(368, 357)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(109, 30)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "Save"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 535)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Label3"
        '
        'ButtonColorPicker
        '
        Me.ButtonColorPicker.AutoSize = True
        Me.ButtonColorPicker.Location = New System.Drawing.Point(368, 249)
        Me.ButtonColorPicker.Name = "ButtonColorPicker"
        Me.ButtonColorPicker.Size = New System.Drawing.Size(109, 30)
        Me.ButtonColorPicker.TabIndex = 16
        Me.ButtonColorPicker.Text = "Color"
        Me.ButtonColorPicker.UseVisualStyleBackColor = True
        '
        'ButtonBatchPreview
        '
        Me.ButtonBatchPreview.AutoSize = True
        Me.ButtonBatchPreview.Location = New System.Drawing.Point(368, 393)
        Me.ButtonBatchPreview.Name = "ButtonBatchPreview"
        Me.ButtonBatchPreview.Size = New System.Drawing.Size(109, 30)
        Me.ButtonBatchPreview.TabIndex = 17
        Me.ButtonBatchPreview.Text = "Batch"
        Me.ButtonBatchPreview.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(75, 497)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(287, 27)
        Me.TextBox1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 500)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Filter:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1209, 100)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Preview"
        '
        'CheckBoxRegular
        '
        Me.CheckBoxRegular.AutoSize = True
        Me.CheckBoxRegular.Location = New System.Drawing.Point(12, 467)
        Me.CheckBoxRegular.Name = "CheckBoxRegular"
        Me.CheckBoxRegular.Size = New System.Drawing.Size(94, 24)
        Me.CheckBoxRegular.TabIndex = 22
        Me.CheckBoxRegular.Text = "Regular"
        Me.CheckBoxRegular.UseVisualStyleBackColor = True
        '
        'CheckBoxBold
        '
        Me.CheckBoxBold.AutoSize = True
        Me.CheckBoxBold.Location = New System.Drawing.Point(112, 467)
        Me.CheckBoxBold.Name = "CheckBoxBold"
        Me.CheckBoxBold.Size = New System.Drawing.Size(67, 24)
        Me.CheckBoxBold.TabIndex = 23
        Me.CheckBoxBold.Text = "Bold"
        Me.CheckBoxBold.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic
        '
        Me.CheckBoxItalic.AutoSize = True
        Me.CheckBoxItalic.Location = New System.Drawing.Point(185, 467)
        Me.CheckBoxItalic.Name = "CheckBoxItalic"
        Me.CheckBoxItalic.Size = New System.Drawing.Size(85, 24)
        Me.CheckBoxItalic.TabIndex = 24
        Me.CheckBoxItalic.Text = "Italic"
        Me.CheckBoxItalic.UseVisualStyleBackColor = True
        '
        'LabelNormal
        '
        Me.LabelNormal.AutoSize = True
        Me.LabelNormal.Location = New System.Drawing.Point(489, 436)
        Me.LabelNormal.Name = "LabelNormal"
        Me.LabelNormal.Size = New System.Drawing.Size(405, 20)
        Me.LabelNormal.TabIndex = 25
        Me.LabelNormal.Text = "The quick brown fox jumps over the lazy dog."
        '
        'LabelBold
        '
        Me.LabelBold.AutoSize = True
        Me.LabelBold.Location = New System.Drawing.Point(489, 467)
        Me.LabelBold.Name = "LabelBold"
        Me.LabelBold.Size = New System.Drawing.Size(405, 20)
        Me.LabelBold.TabIndex = 26
        Me.LabelBold.Text = "The quick brown fox jumps over the lazy dog."
        '
        'LabelItalic
        '
        Me.LabelItalic.AutoSize = True
        Me.LabelItalic.Location = New System.Drawing.Point(489, 499)
        Me.LabelItalic.Name = "LabelItalic"
        Me.LabelItalic.Size = New System.Drawing.Size(405, 20)
        Me.LabelItalic.TabIndex = 27
        Me.LabelItalic.Text = "The quick brown fox jumps over the lazy dog."
        '
        'ButtonExport
        '
        Me.ButtonExport.AutoSize = True
        Me.ButtonExport.Location = New System.Drawing.Point(368, 177)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(109, 30)
        Me.ButtonExport.TabIndex = 28
        Me.ButtonExport.Text = "Export"
        Me.ButtonExport.UseVisualStyleBackColor = True
        '
        'ButtonFavorite
        '
        Me.ButtonFavorite.AutoSize = True
        Me.ButtonFavorite.Location = New System.Drawing.Point(368, 213)
        Me.ButtonFavorite.Name = "ButtonFavorite"
        Me.ButtonFavorite.Size = New System.Drawing.Size(109, 30)
        Me.ButtonFavorite.TabIndex = 29
        Me.ButtonFavorite.Text = "Favorites"
        Me.ButtonFavorite.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(839, 110)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(381, 313)
        Me.TextBox2.TabIndex = 21
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'ListBoxFavorites
        '
        Me.ListBoxFavorites.FormattingEnabled = True
        Me.ListBoxFavorites.ItemHeight = 20
        Me.ListBoxFavorites.Location = New System.Drawing.Point(483, 110)
        Me.ListBoxFavorites.Name = "ListBoxFavorites"
        Me.ListBoxFavorites.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxFavorites.Size = New System.Drawing.Size(350, 324)
        Me.ListBoxFavorites.TabIndex = 30
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1232, 572)
        Me.Controls.Add(Me.ListBoxFavorites)
        Me.Controls.Add(Me.ButtonFavorite)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.LabelItalic)
        Me.Controls.Add(Me.LabelBold)
        Me.Controls.Add(Me.LabelNormal)
        Me.Controls.Add(Me.CheckBoxItalic)
        Me.Controls.Add(Me.CheckBoxBold)
        Me.Controls.Add(Me.CheckBoxRegular)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonBatchPreview)
        Me.Controls.Add(Me.ButtonColorPicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Font = New System.Drawing.Font("Consolas", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fonts Enum 0.01"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonColorPicker As Button
    Friend WithEvents ButtonBatchPreview As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CheckBoxRegular As CheckBox
    Friend WithEvents CheckBoxBold As CheckBox
    Friend WithEvents CheckBoxItalic As CheckBox
    Friend WithEvents LabelNormal As Label
    Friend WithEvents LabelBold As Label
    Friend WithEvents LabelItalic As Label
    Friend WithEvents ButtonExport As Button
    Friend WithEvents ButtonFavorite As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ListBoxFavorites As ListBox
End Class
