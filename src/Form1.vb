''' <summary>
''' Shows population figures for countries read from a comma-separated text file and lets the user
''' change a country's population. On load, each file line goes into the countries array, and its
''' first field fills the list box. Selecting an entry parses that line's population and area into
''' the shared fields. DisplayPopulationData then formats those fields for the unit chosen in the
''' combo box. An update rebuilds the selected line, rewrites the whole file and redraws, so list
''' box and array indices must stay aligned because every lookup indexes countries with
''' SelectedIndex.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Each entry is one file line laid out as name,population,area in square miles.
    ''' </summary>
    Private countries() As String
    Private Const delimiter As Char = ","c
    Private Const countryDataFile As String = "countries.txt"
    Private Const densityLabelText As String = "Population Density per {0}:"
    ''' <summary>
    ''' Square kilometres per square mile, applied by CalculateAreaInKM.
    ''' </summary>
    Private Const conversionRate As Double = 2.58999
    ''' <summary>
    ''' These fields are shared state: DisplayCountryData fills them, and DisplayPopulationData
    ''' reads them and overwrites the density for the chosen unit.
    ''' </summary>
    Dim countryPopulation As Double
    Dim countryAreaInMiles As Double
    Dim countryPopulationDensity As Double
    Dim percentageOfWorldPopulation As Double

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadCountriesFromFile(countryDataFile)
        LoadCountriesListBox()
        ' Setting the index raises the combo box's SelectedIndexChanged while the shared fields
        ' are still zero, because no country is selected yet.
        ComboBoxDistanceType.SelectedIndex = 0
    End Sub

    Private Sub ListBoxCountries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxCountries.SelectedIndexChanged
        Panel1.Visible = True
        DisplayCountryData()
    End Sub
    Private Sub ComboBoxDistanceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDistanceType.SelectedIndexChanged
        DisplayPopulationData()
    End Sub

    Private Sub ButtonUpdatePopulation_Click(sender As Object, e As EventArgs) Handles ButtonUpdatePopulation.Click
        ' IsNumeric accepts thousands separators, so commas are removed before converting. For
        ' example, "1,234,567" becomes 1234567. Decimals are rejected, and so are values that
        ' Convert.ToInt32 can't take, such as ones above Int32.MaxValue or "1e5".
        If IsNumeric(TextBoxPopulation.Text) And Not TextBoxPopulation.Text.Contains(".") AndAlso Integer.TryParse(TextBoxPopulation.Text.Replace(",", ""), Nothing) Then
            Dim populationWithoutComma As String = TextBoxPopulation.Text.Replace(",", "")
            countryPopulation = Convert.ToInt32(populationWithoutComma)
            ' The line is rebuilt from the list box name, the new population and the stored area,
            ' keeping the three-field layout, e.g. "Chile,19000000,291930.7".
            Dim updatedCountryInfo As String = ListBoxCountries.SelectedItem.ToString() + delimiter + countryPopulation.ToString() + delimiter + countryAreaInMiles.ToString()
            countries(ListBoxCountries.SelectedIndex) = updatedCountryInfo
            ' DisplayCountryData runs after saving because it re-parses the updated array entry,
            ' so the shown density and world share use the new figure.
            SaveCountriesToFile()
            DisplayCountryData()
        Else
            MessageBox.Show("Invalid population data. Must be a valid integer", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub LoadCountriesFromFile(dataFile As String)
        Dim countryData As System.IO.StreamReader
        countryData = System.IO.File.OpenText(dataFile)
        Dim nextCountry As String = countryData.ReadLine
        Dim counter As Integer
        Do While Not IsNothing(nextCountry)
            ' ReDim Preserve grows the array by one slot per line read, keeping the earlier
            ' entries; counter starts at zero.
            ReDim Preserve countries(counter)
            countries(counter) = nextCountry
            nextCountry = countryData.ReadLine
            counter += 1
        Loop
        countryData.Close()
    End Sub

    Private Sub LoadCountriesListBox()
        For i = 0 To (countries.Length - 1)
            ListBoxCountries.Items.Add(countries(i).Split(delimiter)(0))
        Next
    End Sub

    Private Sub SaveCountriesToFile()
        Dim countryData As System.IO.StreamWriter
        countryData = System.IO.File.CreateText(countryDataFile)
        For i = 0 To (countries.Length - 1)
            ' Every line except the last ends with a line break.
            If (i < (countries.Length - 1)) Then
                countryData.WriteLine(countries(i))
            Else
                countryData.Write(countries(i))
            End If
        Next
        countryData.Close()
        MessageBox.Show("Saved changes to file", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DisplayCountryData()
        Dim countryInfo As String = countries(ListBoxCountries.SelectedIndex)
        Dim countryName As String = countryInfo.Split(delimiter)(0)
        ' Spaces become underscores, so "New Zealand" loads New_Zealand.png from the flags folder
        ' relative to the working directory.
        Dim countryPicture As String = countryName.Replace(" "c, "_"c) + ".png"


        ' Field 1 is the population and must fit in Int32, and field 2 is the area in square
        ' miles.
        countryPopulation = Convert.ToInt32(countryInfo.Split(delimiter)(1))
        countryAreaInMiles = Convert.ToDouble(countryInfo.Split(delimiter)(2))

        countryPopulationDensity = countryPopulation / countryAreaInMiles
        ' This is a fraction of the summed populations of all listed countries, e.g. 5,000,000 of
        ' 50,000,000 gives 0.1, which the "P" format shows as a percentage.
        percentageOfWorldPopulation = countryPopulation / CalculateTotalWorldPopulation()

        LabelCountryName.Text = countryName
        PictureBoxFlag.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine("flags", countryPicture))

        DisplayPopulationData()

    End Sub

    Private Sub DisplayPopulationData()
        ' An index of -1 means no unit is selected, so nothing is redrawn.
        If Not (ComboBoxDistanceType.SelectedIndex = -1) Then
            TextBoxPopulation.Text = FormatNumber(countryPopulation, 0)
            Select Case ComboBoxDistanceType.SelectedIndex
                Case 0
                    LabelDensityLabel.Text = String.Format(densityLabelText, "Sq. Mi.")
                    LabelArea.Text = FormatNumber(countryAreaInMiles, 2)
                    countryPopulationDensity = countryPopulation / countryAreaInMiles
                Case 1
                    LabelDensityLabel.Text = String.Format(densityLabelText, "Sq. KM.")
                    Dim countryAreaInKM As Double = CalculateAreaInKM(countryAreaInMiles)
                    LabelArea.Text = FormatNumber(countryAreaInKM, 2)

                    ' For example, 1,000,000 people on 1,000 sq mi gives 1,000 per sq mi, while
                    ' the same area is 2,589.99 sq km, giving about 386.10 per sq km.
                    countryPopulationDensity = countryPopulation / countryAreaInKM
            End Select

            LabelPopulationDensity.Text = FormatNumber(countryPopulationDensity, 2)
            LabelWorldPercentage.Text = percentageOfWorldPopulation.ToString("P")

        End If
    End Sub

    Private Function CalculateTotalWorldPopulation() As Long
        Dim totalWorldPopulation As Long
        For i = 0 To (countries.Length - 1)
            ' Each population is parsed as Int32, but the running total is a Long, so the sum may
            ' exceed Int32's range.
            totalWorldPopulation += Convert.ToInt32(countries(i).Split(delimiter)(1))
        Next
        Return totalWorldPopulation
    End Function

    Private Function CalculateAreaInKM(ByVal countryAreaInMiles As Double) As Double
        ' For example, 100 square miles becomes 258.999 square kilometres.
        Return (countryAreaInMiles * conversionRate)
    End Function

End Class
