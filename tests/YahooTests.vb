Imports System.Net

Public Class YahooTests

    <Fact>
    Public Sub UpdateDesktopReadsTheWeatherPageInMetricUnits()
        StandIn.Use()
        Dim weather As New Yahoo()
        weather.UpdateDesktop()
        Assert.Equal("Current conditions as of 9:30 am LKT", weather.Condition)
        Assert.Equal("Partly Cloudy", weather.TypeValue)
        ' These are °F values converted to °C, for example (91 − 32) × 5 ⁄ 9 = 32.778.
        Assert.Equal({30.0, 35.0, 32.778, 25.0, 23.889}, {weather.Temprature, weather.FeedsLike, weather.High, weather.Low, weather.Dewpoint}.Select(Function(c) Math.Round(c, 3)))
        ' 6 mi × 1.609344 gives 9.656 km; likewise 10 mph becomes the 16.09 km/h in Wind below.
        Assert.Equal(9.656, Math.Round(weather.Visibility, 3))
        Assert.Equal({"29.83 in and rising", "70", "SW 16.09 km/h", "6:12 am", "6:20 pm"}, {weather.Barometer, weather.Humidity, weather.Wind, weather.SunRise, weather.SunSet})
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(StandIn.DataFolder, "weather.png")), weather.ImageMemory.ToArray())
    End Sub

    <Fact>
    Public Sub UpdateDesktopThrowsWhenThePageIsMissing()
        ' The folder does not exist, so ReadLines yields nothing, the weather dictionary stays
        ' empty, and the page gets 404. Later tests restore the proxy through StandIn.Use.
        WebRequest.DefaultWebProxy = StandIn.Start(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString()))
        Assert.Throws(Of WebException)(Sub() Call New Yahoo().UpdateDesktop())
    End Sub
End Class
