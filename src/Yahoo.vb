' Downloads one fixed weather page as UTF-8 text and cuts each reading out of its HTML by finding
' a marker string and skipping a fixed number of characters. Temperatures are converted from
' Fahrenheit to Celsius and distances and speeds from miles to kilometres, then stored in private
' fields that the read-only properties return. UpdateDesktop must run before the properties hold
' anything but their initial defaults. It also finds the condition image's address on the page,
' downloads those bytes into a MemoryStream, and lets any exception reach the caller.
Imports System.Net

Public Class Yahoo

    Private _obj As Yahoo = Nothing
    Private _client As WebClient = Nothing
    Private _response As String = String.Empty
    Private _imageurl As String = String.Empty
    Private _search As String = String.Empty
    ''' <summary>
    ''' Every reading is parsed from this one page, so each offset below depends on the exact layout
    ''' of its markup.
    ''' </summary>
    Private Const _url As String = "http://weather.yahoo.com/sri-lanka/western/colombo-2189783/"
    Private _condition As String = String.Empty
    Private _typevalue As String = String.Empty
    Private _feedslike As Double = 0.0D
    Private _barometer As String = String.Empty
    Private _humidity As String = String.Empty
    Private _high As Double = 0.0D
    Private _low As Double = 0.0D
    Private _visibility As Double = 0.0D
    Private _dewpoint As Double = 0.0D
    Private _wind As String = "0"
    Private _sunrise As String = String.Empty
    Private _sunset As String = String.Empty
    Private _temprature As Double = 0.0D
    ''' <summary>
    ''' Stays Nothing until an update gets as far as downloading the image.
    ''' </summary>
    Private _memstream As System.IO.MemoryStream

    Public ReadOnly Property Condition() As String
        Get
            Return _condition
        End Get
    End Property
    Public ReadOnly Property TypeValue() As String
        Get
            Return _typevalue
        End Get
    End Property
    Public ReadOnly Property FeedsLike() As Double
        Get
            Return _feedslike
        End Get
    End Property
    Public ReadOnly Property Barometer() As String
        Get
            Return _barometer
        End Get
    End Property
    Public ReadOnly Property Humidity() As String
        Get
            Return _humidity
        End Get
    End Property
    Public ReadOnly Property High() As Double
        Get
            Return _high
        End Get
    End Property
    Public ReadOnly Property Low() As Double
        Get
            Return _low
        End Get
    End Property
    Public ReadOnly Property Visibility() As Double
        Get
            Return _visibility
        End Get
    End Property
    Public ReadOnly Property Dewpoint() As Double
        Get
            Return _dewpoint
        End Get
    End Property
    Public ReadOnly Property Wind() As String
        Get
            Return _wind
        End Get
    End Property
    Public ReadOnly Property SunRise() As String
        Get
            Return _sunrise
        End Get
    End Property
    Public ReadOnly Property SunSet() As String
        Get
            Return _sunset
        End Get
    End Property
    Public ReadOnly Property Temprature() As Double
        Get
            Return _temprature
        End Get
    End Property

    ''' <summary>
    ''' Each successful update replaces this with a new stream built from the downloaded bytes,
    ''' positioned at the start.
    ''' </summary>
    Public ReadOnly Property ImageMemory() As System.IO.MemoryStream
        Get
            Return _memstream
        End Get
    End Property


    Public Sub UpdateDesktop()
        Try
            ' Pumps pending window messages so the UI can repaint around the blocking downloads.
            Application.DoEvents()
            _client = New WebClient
            ' DownloadData blocks until the whole page arrives, and the bytes are decoded as UTF-8
            ' whatever charset the server declares.
            _response = System.Text.Encoding.UTF8.GetString(_client.DownloadData(_url))
            Dim index, endIndex As Integer

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Current conditions as of"
            index = _response.IndexOf(_search)
            ' "LKT" is searched from the start of the page, not from index, and +3 keeps those
            ' three letters, so a marker at 100 with "LKT" at 150 gives 53 characters.
            endIndex = _response.IndexOf("LKT") + 3
            _condition = _response.Substring(index, endIndex - index)

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "yw-cond"
            ' If a marker is absent, IndexOf returns -1 and the offset turns it into a small
            ' positive index, so parsing carries on from near the top of the page instead of
            ' failing here.
            index = _response.IndexOf(_search) + 9
            endIndex = _response.IndexOf("</", index)
            _typevalue = _response.Substring(index, endIndex - index)

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Feels Like"
            ' Skips the ten-character label and ten more characters, then reads up to the "&d"
            ' that starts the degree entity.
            index = _response.IndexOf(_search) + 20
            endIndex = _response.IndexOf("&d", index)
            _feedslike = FahrenheitToCelsius(_response.Substring(index, endIndex - index).Trim())

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Barometer"
            index = _response.IndexOf(_search) + 1
            _search = String.Empty : _search = ";"
            ' Starts at the first semicolon after the label and skips it plus two more characters.
            index = _response.IndexOf(_search, index) + 3
            endIndex = _response.IndexOf("</", index)
            _barometer = _response.Substring(index, endIndex - index)

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Humidity"
            index = _response.IndexOf(_search) + 18
            endIndex = _response.IndexOf("%", index)
            _humidity = _response.Substring(index, endIndex - index).Trim()

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "<p>High:"
            index = _response.IndexOf(_search) + 9
            endIndex = _response.IndexOf("&#", index)
            ' A page value of "75" becomes (75 - 32) * 5 / 9, about 23.89 °C.
            _high = FahrenheitToCelsius(_response.Substring(index, endIndex - index).Trim())

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "; Low:"
            index = _response.IndexOf(_search) + 7
            endIndex = _response.IndexOf("&#", index)
            _low = FahrenheitToCelsius(_response.Substring(index, endIndex - index).Trim())

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Visibility"
            index = _response.IndexOf(_search) + 20
            endIndex = _response.IndexOf("mi", index)
            ' Ends at the first "mi" after the start offset, so "6.21" miles becomes about 9.99
            ' km.
            _visibility = ConvertMilesToKilometers(_response.Substring(index, endIndex - index).Trim())

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Dewpoint"
            index = _response.IndexOf(_search) + 18
            endIndex = _response.IndexOf("&#", index)
            _dewpoint = FahrenheitToCelsius(_response.Substring(index, endIndex - index).Trim())

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Wind:"
            index = _response.IndexOf(_search) + 1
            _search = String.Empty : _search = " "
            index = _response.IndexOf(_search, index)
            endIndex = _response.IndexOf("mph", index)
            Dim windSpeed As Double = ConvertMilesToKilometers(_response.Substring(index, endIndex - index))
            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Wind:"
            index = _response.IndexOf(_search) + 1
            _search = String.Empty : _search = "d>"
            ' The second pass over "Wind:" reads the direction text between "d>" and the next
            ' space.
            index = _response.IndexOf(_search, index) + 2
            endIndex = _response.IndexOf(" ", index)
            ' Combines direction and formatted speed, for example "SW 16.09 km/h".
            _wind = _response.Substring(index, endIndex - index) + " " + windSpeed.ToString("0.00") + " km/h"

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Sunrise"
            index = _response.IndexOf(_search) + 17
            endIndex = _response.IndexOf("</", index)
            _sunrise = _response.Substring(index, endIndex - index).Trim()

            index = 0 : endIndex = 0
            _search = String.Empty : _search = "Sunset"
            index = _response.IndexOf(_search) + 16
            endIndex = _response.IndexOf("</", index)
            _sunset = _response.Substring(index, endIndex - index).Trim()


            index = 0 : endIndex = 0
            _search = String.Empty : _search = "yw-temp"
            index = _response.IndexOf(_search) + 9
            endIndex = _response.IndexOf("&#", index)
            _temprature = FahrenheitToCelsius(_response.Substring(index, endIndex - index).Trim())


            index = 0 : endIndex = 0
            _search = String.Empty : _search = "background:url"
            ' Skips the fourteen-character marker plus one, then takes the first "http" through
            ' the first "png" after it, "png" included.
            index = _response.IndexOf(_search) + 15
            _search = String.Empty : _search = "http"
            index = _response.IndexOf(_search, index)
            endIndex = _response.IndexOf("png", index) + 3
            _imageurl = _response.Substring(index, endIndex - index).Trim()

            Application.DoEvents()

            ' This must come before Finally, which disposes the client.
            ' Fields are overwritten one by one, so a failure partway leaves new values mixed with
            ' those from the previous call.
            _memstream = New System.IO.MemoryStream(_client.DownloadData(_imageurl))

          
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on both success and failure, so no client outlives a call, and the next call
            ' creates a fresh one.
            If _client IsNot Nothing Then
                _client.Dispose()
                _client = Nothing
            End If
        End Try

    End Sub

    Private Function FahrenheitToCelsius(ByVal Temperature As String) As Double
        ' Double.Parse uses the current culture, while the miles conversion below uses the
        ' invariant culture.
        Dim _convert As Double = Double.Parse(Temperature)
        Return ((_convert - 32) * 5 / 9)
    End Function
    Private Function ConvertMilesToKilometers(ByVal Miles As String) As Double
        ' 1.609344 is the exact number of kilometres in one mile.
        Return Convert.ToDouble(Miles, Globalization.CultureInfo.InvariantCulture) * 1.609344
    End Function
End Class
