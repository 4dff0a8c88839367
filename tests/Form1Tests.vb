' Runs Form1 as the program does, on a countries.txt and flags that each test writes in a
' temporary working directory.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly startDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A fresh GUID-named folder per instance keeps tests from sharing countries.txt or flags;
    ''' xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly workDirectory As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly data As String = "Alpha Land,3000000,1000" + Environment.NewLine + "Beta,1000000,500"
    Private ReadOnly form As Form1
    Private ReadOnly boxCaptions As New List(Of String)

    Public Sub New()
        ' Fixing en-US makes the grouped and two-decimal strings the asserts expect, such as
        ' "3,000,000" and "1,000.00", independent of the machine's culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(workDirectory, "flags"))
        ' The files below are written with relative paths, so the working directory must change
        ' before they are written and before Form1 is created.
        Environment.CurrentDirectory = workDirectory
        System.IO.File.WriteAllText("countries.txt", data)
        ' Flag names use an underscore where the country name has a space, as in "Alpha Land" to
        ' Alpha_Land.png.
        For Each flag In {"Alpha_Land", "Beta"}
            ' The odd 3x2 size lets a later assert confirm that the shown picture came from this
            ' file.
            Using image As New System.Drawing.Bitmap(3, 2)
                image.Save(System.IO.Path.Combine("flags", flag + ".png"), System.Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        form = New Form1()
        form.Show()
        ' Pumping messages once lets the form finish loading before a test inspects it.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The previous working directory is restored before the work folder is deleted, so the
        ' deleted folder is no longer the current one.
        Environment.CurrentDirectory = startDirectory
        System.IO.Directory.Delete(workDirectory, True)
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' Searching all children reaches controls nested in Panel1; a missing name throws rather
        ' than returning Nothing.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Function Shown(name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    ' Enters a population and clicks Update Population, closing the modal box it shows.
    Private Sub UpdatePopulation(population As String)
        Find(Of TextBox)("TextBoxPopulation").Text = population
        ' PerformClick does not return while the modal box is open, but a WinForms Timer still
        ' ticks inside the modal loop, so its handler can record the box's caption and close it.
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        ' Only the first open form other than the one under test is treated as the
                        ' box.
                        If box IsNot form Then
                            boxCaptions.Add(box.Text)
                            box.Close()
                            Return
                        End If
                    Next
                End Sub
            closer.Start()
            Find(Of Button)("ButtonUpdatePopulation").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub StartListsTheFileCountriesInOrder()
        Assert.Equal({"Alpha Land", "Beta"}, Find(Of ListBox)("ListBoxCountries").Items.Cast(Of String)())
        Assert.False(Find(Of Panel)("Panel1").Visible)
    End Sub

    <Fact>
    Public Sub PickingACountryShowsItsFlagAndFigures()
        Find(Of ListBox)("ListBoxCountries").SelectedIndex = 0

        Assert.True(Find(Of Panel)("Panel1").Visible)
        Assert.Equal("Alpha Land", Shown("LabelCountryName"))
        Assert.Equal(New System.Drawing.Size(3, 2), Find(Of PictureBox)("PictureBoxFlag").Image.Size)
        Assert.Equal("3,000,000", Shown("TextBoxPopulation"))
        Assert.Equal("1,000.00", Shown("LabelArea"))
        Assert.Equal("Population Density per Sq. Mi.:", Shown("LabelDensityLabel"))
        Assert.Equal("3,000.00", Shown("LabelPopulationDensity"))
        ' Alpha holds 3,000,000 of the 4,000,000 total, giving 75 percent.
        Assert.Equal(0.75.ToString("P"), Shown("LabelWorldPercentage"))
    End Sub

    <Fact>
    Public Sub SquareKilometresConvertAreaAndDensityAndMilesComeBack()
        Find(Of ListBox)("ListBoxCountries").SelectedIndex = 1
        Dim units = Find(Of ComboBox)("ComboBoxDistanceType")

        units.SelectedIndex = 1
        ' Beta's 500 square miles times 2.59 gives 1,295 km², and 1,000,000 / 1,295 gives 772.20.
        Assert.Equal("1,295.00", Shown("LabelArea"))
        Assert.Equal("Population Density per Sq. KM.:", Shown("LabelDensityLabel"))
        Assert.Equal("772.20", Shown("LabelPopulationDensity"))

        units.SelectedIndex = 0
        Assert.Equal("500.00", Shown("LabelArea"))
        Assert.Equal("2,000.00", Shown("LabelPopulationDensity"))
    End Sub

    <Fact>
    Public Sub UpdatePopulationSavesTheFileAndRecomputes()
        Find(Of ListBox)("ListBoxCountries").SelectedIndex = 0

        UpdatePopulation("4,000,000")

        Assert.Equal({"Saved"}, boxCaptions)
        Assert.Equal("Alpha Land,4000000,1000" + Environment.NewLine + "Beta,1000000,500", System.IO.File.ReadAllText("countries.txt"))
        Assert.Equal("4,000,000", Shown("TextBoxPopulation"))
        Assert.Equal("4,000.00", Shown("LabelPopulationDensity"))
        ' After the update the total is 5,000,000, so Alpha's 4,000,000 is 80 percent.
        Assert.Equal(0.8.ToString("P"), Shown("LabelWorldPercentage"))
    End Sub

    <Fact>
    Public Sub InvalidPopulationIsRefusedAndTheFileStays()
        Find(Of ListBox)("ListBoxCountries").SelectedIndex = 0

        ' The entries are fractional, non-numeric, above the 32-bit Integer maximum and in
        ' exponent form; each one must raise its own box.
        For Each entry In {"12.5", "many", "3,000,000,000", "1e5"}
            UpdatePopulation(entry)
        Next

        Assert.Equal({"Invalid Data", "Invalid Data", "Invalid Data", "Invalid Data"}, boxCaptions)
        Assert.Equal(data, System.IO.File.ReadAllText("countries.txt"))
    End Sub
End Class
