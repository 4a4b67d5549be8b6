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
		Me.TextBoxSearchIn = New System.Windows.Forms.TextBox()
		Me.LabelSearchIn = New System.Windows.Forms.Label()
		Me.CheckBoxRecursive = New System.Windows.Forms.CheckBox()
		Me.TextBoxFilter = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.ButtonSubmit = New System.Windows.Forms.Button()
		Me.TextBoxOutput = New System.Windows.Forms.TextBox()
		Me.CheckBoxNames = New System.Windows.Forms.CheckBox()
		Me.CheckBoxSizes = New System.Windows.Forms.CheckBox()
		Me.ButtonCopy = New System.Windows.Forms.Button()
		Me.CheckBoxDateModified = New System.Windows.Forms.CheckBox()
		Me.CheckBoxDateCreated = New System.Windows.Forms.CheckBox()
		Me.CheckBoxUsingRegex = New System.Windows.Forms.CheckBox()
		Me.CheckBoxCaseSensitive = New System.Windows.Forms.CheckBox()
		Me.SuspendLayout()
		'
		'TextBoxSearchIn
		'
		Me.TextBoxSearchIn.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBoxSearchIn.Location = New System.Drawing.Point(16, 29)
		Me.TextBoxSearchIn.Multiline = True
		Me.TextBoxSearchIn.Name = "TextBoxSearchIn"
		Me.TextBoxSearchIn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TextBoxSearchIn.Size = New System.Drawing.Size(360, 48)
		Me.TextBoxSearchIn.TabIndex = 0
		Me.TextBoxSearchIn.WordWrap = False
		'
		'LabelSearchIn
		'
		Me.LabelSearchIn.AutoSize = True
		Me.LabelSearchIn.Location = New System.Drawing.Point(13, 13)
		Me.LabelSearchIn.Name = "LabelSearchIn"
		Me.LabelSearchIn.Size = New System.Drawing.Size(55, 13)
		Me.LabelSearchIn.TabIndex = 1
		Me.LabelSearchIn.Text = "Search in:"
		'
		'CheckBoxRecursive
		'
		Me.CheckBoxRecursive.AutoSize = True
		Me.CheckBoxRecursive.Checked = True
		Me.CheckBoxRecursive.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBoxRecursive.Location = New System.Drawing.Point(16, 84)
		Me.CheckBoxRecursive.Name = "CheckBoxRecursive"
		Me.CheckBoxRecursive.Size = New System.Drawing.Size(115, 17)
		Me.CheckBoxRecursive.TabIndex = 2
		Me.CheckBoxRecursive.Text = "Include sub folders"
		Me.CheckBoxRecursive.UseVisualStyleBackColor = True
		'
		'TextBoxFilter
		'
		Me.TextBoxFilter.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBoxFilter.Location = New System.Drawing.Point(16, 128)
		Me.TextBoxFilter.Name = "TextBoxFilter"
		Me.TextBoxFilter.Size = New System.Drawing.Size(160, 20)
		Me.TextBoxFilter.TabIndex = 3
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(12, 112)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(44, 13)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Search:"
		'
		'ButtonSubmit
		'
		Me.ButtonSubmit.Location = New System.Drawing.Point(15, 229)
		Me.ButtonSubmit.Name = "ButtonSubmit"
		Me.ButtonSubmit.Size = New System.Drawing.Size(75, 23)
		Me.ButtonSubmit.TabIndex = 8
		Me.ButtonSubmit.Text = "Search"
		Me.ButtonSubmit.UseVisualStyleBackColor = True
		'
		'TextBoxOutput
		'
		Me.TextBoxOutput.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBoxOutput.Location = New System.Drawing.Point(15, 258)
		Me.TextBoxOutput.MaxLength = 0
		Me.TextBoxOutput.Multiline = True
		Me.TextBoxOutput.Name = "TextBoxOutput"
		Me.TextBoxOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBoxOutput.Size = New System.Drawing.Size(589, 213)
		Me.TextBoxOutput.TabIndex = 9
		Me.TextBoxOutput.WordWrap = False
		'
		'CheckBoxNames
		'
		Me.CheckBoxNames.AutoSize = True
		Me.CheckBoxNames.Location = New System.Drawing.Point(71, 205)
		Me.CheckBoxNames.Name = "CheckBoxNames"
		Me.CheckBoxNames.Size = New System.Drawing.Size(59, 17)
		Me.CheckBoxNames.TabIndex = 6
		Me.CheckBoxNames.Text = "Names"
		Me.CheckBoxNames.UseVisualStyleBackColor = True
		'
		'CheckBoxSizes
		'
		Me.CheckBoxSizes.AutoSize = True
		Me.CheckBoxSizes.Checked = True
		Me.CheckBoxSizes.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBoxSizes.Location = New System.Drawing.Point(15, 205)
		Me.CheckBoxSizes.Name = "CheckBoxSizes"
		Me.CheckBoxSizes.Size = New System.Drawing.Size(51, 17)
		Me.CheckBoxSizes.TabIndex = 5
		Me.CheckBoxSizes.Text = "Sizes"
		Me.CheckBoxSizes.UseVisualStyleBackColor = True
		'
		'ButtonCopy
		'
		Me.ButtonCopy.Location = New System.Drawing.Point(96, 229)
		Me.ButtonCopy.Name = "ButtonCopy"
		Me.ButtonCopy.Size = New System.Drawing.Size(75, 23)
		Me.ButtonCopy.TabIndex = 10
		Me.ButtonCopy.Text = "Copy"
		Me.ButtonCopy.UseVisualStyleBackColor = True
		'
		'CheckBoxDateModified
		'
		Me.CheckBoxDateModified.AutoSize = True
		Me.CheckBoxDateModified.Location = New System.Drawing.Point(136, 205)
		Me.CheckBoxDateModified.Name = "CheckBoxDateModified"
		Me.CheckBoxDateModified.Size = New System.Drawing.Size(91, 17)
		Me.CheckBoxDateModified.TabIndex = 11
		Me.CheckBoxDateModified.Text = "Date modified"
		Me.CheckBoxDateModified.UseVisualStyleBackColor = True
		'
		'CheckBoxDateCreated
		'
		Me.CheckBoxDateCreated.AutoSize = True
		Me.CheckBoxDateCreated.Location = New System.Drawing.Point(233, 205)
		Me.CheckBoxDateCreated.Name = "CheckBoxDateCreated"
		Me.CheckBoxDateCreated.Size = New System.Drawing.Size(88, 17)
		Me.CheckBoxDateCreated.TabIndex = 12
		Me.CheckBoxDateCreated.Text = "Date created"
		Me.CheckBoxDateCreated.UseVisualStyleBackColor = True
		'
		'CheckBoxUsingRegex
		'
		Me.CheckBoxUsingRegex.AutoSize = True
		Me.CheckBoxUsingRegex.Location = New System.Drawing.Point(182, 131)
		Me.CheckBoxUsingRegex.Name = "CheckBoxUsingRegex"
		Me.CheckBoxUsingRegex.Size = New System.Drawing.Size(85, 17)
		Me.CheckBoxUsingRegex.TabIndex = 13
		Me.CheckBoxUsingRegex.Text = "using Regex"
		Me.CheckBoxUsingRegex.UseVisualStyleBackColor = True
		'
		'CheckBoxCaseSensitive
		'
		Me.CheckBoxCaseSensitive.AutoSize = True
		Me.CheckBoxCaseSensitive.Location = New System.Drawing.Point(16, 154)
		Me.CheckBoxCaseSensitive.Name = "CheckBoxCaseSensitive"
		Me.CheckBoxCaseSensitive.Size = New System.Drawing.Size(94, 17)
		Me.CheckBoxCaseSensitive.TabIndex = 14
		Me.CheckBoxCaseSensitive.Text = "Case sensitive"
		Me.CheckBoxCaseSensitive.UseVisualStyleBackColor = True
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(624, 487)
		Me.Controls.Add(Me.CheckBoxCaseSensitive)
		Me.Controls.Add(Me.CheckBoxUsingRegex)
		Me.Controls.Add(Me.CheckBoxDateCreated)
		Me.Controls.Add(Me.CheckBoxDateModified)
		Me.Controls.Add(Me.ButtonCopy)
		Me.Controls.Add(Me.TextBoxOutput)
		Me.Controls.Add(Me.ButtonSubmit)
		Me.Controls.Add(Me.CheckBoxNames)
		Me.Controls.Add(Me.CheckBoxSizes)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.TextBoxFilter)
		Me.Controls.Add(Me.CheckBoxRecursive)
		Me.Controls.Add(Me.LabelSearchIn)
		Me.Controls.Add(Me.TextBoxSearchIn)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Form1"
		Me.Text = "GetDupeFiles"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents TextBoxSearchIn As TextBox
    Friend WithEvents LabelSearchIn As Label
    Friend WithEvents CheckBoxRecursive As CheckBox
    Friend WithEvents TextBoxFilter As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonSubmit As Button
    Friend WithEvents TextBoxOutput As TextBox
    Friend WithEvents CheckBoxNames As CheckBox
    Friend WithEvents CheckBoxSizes As CheckBox
    Friend WithEvents ButtonCopy As Button
	Friend WithEvents CheckBoxDateModified As CheckBox
	Friend WithEvents CheckBoxDateCreated As CheckBox
	Friend WithEvents CheckBoxUsingRegex As CheckBox
	Friend WithEvents CheckBoxCaseSensitive As CheckBox
End Class
