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
        Me.ListBoxCountries = New System.Windows.Forms.ListBox()
        Me.PictureBoxFlag = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelDensityLabel = New System.Windows.Forms.Label()
        Me.LabelPopulationDensity = New System.Windows.Forms.Label()
        Me.ComboBoxDistanceType = New System.Windows.Forms.ComboBox()
        Me.LabelCountryName = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelWorldPercentage = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonUpdatePopulation = New System.Windows.Forms.Button()
        Me.TextBoxPopulation = New System.Windows.Forms.TextBox()
        Me.LabelArea = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PictureBoxFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBoxCountries
        '
        Me.ListBoxCountries.FormattingEnabled = True
        Me.ListBoxCountries.Location = New System.Drawing.Point(13, 34)
        Me.ListBoxCountries.Name = "ListBoxCountries"
        Me.ListBoxCountries.Size = New System.Drawing.Size(175, 368)
        Me.ListBoxCountries.TabIndex = 0
        '
        'PictureBoxFlag
        '
        Me.PictureBoxFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxFlag.Location = New System.Drawing.Point(21, 47)
        Me.PictureBoxFlag.Name = "PictureBoxFlag"
        Me.PictureBoxFlag.Size = New System.Drawing.Size(226, 149)
        Me.PictureBoxFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxFlag.TabIndex = 1
        Me.PictureBoxFlag.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(108, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Population:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Total Area in"
        '
        'LabelDensityLabel
        '
        Me.LabelDensityLabel.AutoSize = True
        Me.LabelDensityLabel.Location = New System.Drawing.Point(17, 285)
        Me.LabelDensityLabel.Name = "LabelDensityLabel"
        Me.LabelDensityLabel.Size = New System.Drawing.Size(133, 13)
        Me.LabelDensityLabel.TabIndex = 6
        Me.LabelDensityLabel.Text = "Population Density per {0}:"
        '
        'LabelPopulationDensity
        '
        Me.LabelPopulationDensity.AutoSize = True
        Me.LabelPopulationDensity.Location = New System.Drawing.Point(178, 285)
        Me.LabelPopulationDensity.Name = "LabelPopulationDensity"
        Me.LabelPopulationDensity.Size = New System.Drawing.Size(67, 13)
        Me.LabelPopulationDensity.TabIndex = 7
        Me.LabelPopulationDensity.Text = "Pop. Density"
        '
        'ComboBoxDistanceType
        '
        Me.ComboBoxDistanceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDistanceType.FormattingEnabled = True
        Me.ComboBoxDistanceType.Items.AddRange(New Object() {"Sq. Mi.", "Sq. KM."})
        Me.ComboBoxDistanceType.Location = New System.Drawing.Point(96, 250)
        Me.ComboBoxDistanceType.Name = "ComboBoxDistanceType"
        Me.ComboBoxDistanceType.Size = New System.Drawing.Size(66, 21)
        Me.ComboBoxDistanceType.TabIndex = 8
        '
        'LabelCountryName
        '
        Me.LabelCountryName.AutoSize = True
        Me.LabelCountryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountryName.Location = New System.Drawing.Point(11, 8)
        Me.LabelCountryName.Name = "LabelCountryName"
        Me.LabelCountryName.Size = New System.Drawing.Size(116, 18)
        Me.LabelCountryName.TabIndex = 9
        Me.LabelCountryName.Text = "Country Name"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LabelWorldPercentage)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ButtonUpdatePopulation)
        Me.Panel1.Controls.Add(Me.TextBoxPopulation)
        Me.Panel1.Controls.Add(Me.LabelArea)
        Me.Panel1.Controls.Add(Me.PictureBoxFlag)
        Me.Panel1.Controls.Add(Me.LabelCountryName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboBoxDistanceType)
        Me.Panel1.Controls.Add(Me.LabelPopulationDensity)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LabelDensityLabel)
        Me.Panel1.Location = New System.Drawing.Point(187, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(269, 387)
        Me.Panel1.TabIndex = 10
        Me.Panel1.Visible = False
        '
        'LabelWorldPercentage
        '
        Me.LabelWorldPercentage.AutoSize = True
        Me.LabelWorldPercentage.Location = New System.Drawing.Point(178, 316)
        Me.LabelWorldPercentage.Name = "LabelWorldPercentage"
        Me.LabelWorldPercentage.Size = New System.Drawing.Size(71, 13)
        Me.LabelWorldPercentage.TabIndex = 14
        Me.LabelWorldPercentage.Text = "% World Pop."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Percentage of World Population:"
        '
        'ButtonUpdatePopulation
        '
        Me.ButtonUpdatePopulation.Location = New System.Drawing.Point(160, 349)
        Me.ButtonUpdatePopulation.Name = "ButtonUpdatePopulation"
        Me.ButtonUpdatePopulation.Size = New System.Drawing.Size(106, 23)
        Me.ButtonUpdatePopulation.TabIndex = 12
        Me.ButtonUpdatePopulation.Text = "Update Population"
        Me.ButtonUpdatePopulation.UseVisualStyleBackColor = True
        '
        'TextBoxPopulation
        '
        Me.TextBoxPopulation.Location = New System.Drawing.Point(175, 220)
        Me.TextBoxPopulation.Name = "TextBoxPopulation"
        Me.TextBoxPopulation.Size = New System.Drawing.Size(94, 20)
        Me.TextBoxPopulation.TabIndex = 11
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Location = New System.Drawing.Point(178, 254)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Size = New System.Drawing.Size(29, 13)
        Me.LabelArea.TabIndex = 10
        Me.LabelArea.Text = "Area"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Choose a country from the list:"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(468, 412)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListBoxCountries)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Countries of the World"
        CType(Me.PictureBoxFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBoxCountries As System.Windows.Forms.ListBox
    Friend WithEvents PictureBoxFlag As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelDensityLabel As System.Windows.Forms.Label
    Friend WithEvents LabelPopulationDensity As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDistanceType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCountryName As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdatePopulation As System.Windows.Forms.Button
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents TextBoxPopulation As System.Windows.Forms.TextBox
    Friend WithEvents LabelWorldPercentage As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
