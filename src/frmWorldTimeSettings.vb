''' <summary>
''' Chooses the country, city and DST setting of one world clock. Countries are the sorted
''' *.cities files in timezone\; each line of a file is a city line "Name,|cc%GMT+hh:mm".
''' </summary>
Public Class frmWorldTimeSettings
    Private CountryFiles() As IO.FileInfo
    Private CityLines As New Collections.Generic.List(Of String)

    Private Sub frmWorldTimeSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CountryFiles = New IO.DirectoryInfo(AppPath & "\timezone").GetFiles("*.cities")
        Array.Sort(CountryFiles, Function(a, b) String.CompareOrdinal(a.Name, b.Name))
        For Each f As IO.FileInfo In CountryFiles
            lstCountry.Items.Add(IO.Path.GetFileNameWithoutExtension(f.Name))
        Next
        ' Selecting the clock shows its stored choice.
        cboClock.SelectedIndex = WC.SelClock
    End Sub

    Private Sub cboClock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClock.SelectedIndexChanged
        WC.SelClock = CByte(cboClock.SelectedIndex)
        lstCountry.SelectedIndex = WC.Country(WC.SelClock)
        lstCity.SelectedIndex = WC.City(WC.SelClock)
        ckbDST.Checked = WC.bDST(WC.SelClock)
    End Sub

    Private Sub lstCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCountry.SelectedIndexChanged
        lstCity.Items.Clear()
        CityLines.Clear()
        For Each s As String In IO.File.ReadAllLines(CountryFiles(lstCountry.SelectedIndex).FullName)
            If s.Trim = "" Then Continue For
            CityLines.Add(s.Trim)
            ' Shows the name and offset, for example "Canberra *, GMT+10:00".
            lstCity.Items.Add(s.Substring(0, s.IndexOf(",")) & ", " & s.Substring(s.IndexOf("%") + 1).Trim)
        Next
        lstCity.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Byte = WC.SelClock
        WC.Country(i) = CByte(lstCountry.SelectedIndex)
        WC.CountryFile(i) = CountryFiles(lstCountry.SelectedIndex).Name
        WC.City(i) = CShort(lstCity.SelectedIndex)
        WC.Data(i) = CityLines(lstCity.SelectedIndex)
        WC.bDST(i) = ckbDST.Checked
        fWorldTime.ImportDST(i)
        fWorldTime.GetHourMin(i)
        SaveSettings()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
