' Stands in for the ASCOM Platform's ObservingConditions driver access. The weather device is a text
' file of Name=value lines whose path is in the environment variable ASCOM_READINGS; it is read afresh
' on every read, and a reading with no line throws, as a driver without that sensor does. Connecting
' fails when that file is not there, as it does when the device does not answer.
Namespace DriverAccess
    Public Class ObservingConditions
        Public Sub New(ByVal ProgID As String)
            Name = ProgID
        End Sub

        Private isConnected As Boolean

        Private ReadOnly Property ReadingsFile As String
            Get
                Return Environment.GetEnvironmentVariable("ASCOM_READINGS")
            End Get
        End Property

        Public Property Connected As Boolean
            Get
                Return isConnected
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not File.Exists(ReadingsFile) Then
                    Throw New IOException("The weather device of " & Name & " does not answer.")
                End If
                isConnected = value
            End Set
        End Property

        Public ReadOnly Property Name As String

        ''' <summary>Nothing is held open between reads, so there is nothing to release.</summary>
        Public Sub Dispose()
        End Sub

        Public ReadOnly Property Temperature As Double
            Get
                Return Reading("Temperature")
            End Get
        End Property

        Public ReadOnly Property SkyTemperature As Double
            Get
                Return Reading("SkyTemperature")
            End Get
        End Property

        Public ReadOnly Property CloudCover As Double
            Get
                Return Reading("CloudCover")
            End Get
        End Property

        Public ReadOnly Property WindSpeed As Double
            Get
                Return Reading("WindSpeed")
            End Get
        End Property

        Public ReadOnly Property WindGust As Double
            Get
                Return Reading("WindGust")
            End Get
        End Property

        Public ReadOnly Property Humidity As Double
            Get
                Return Reading("Humidity")
            End Get
        End Property

        Public ReadOnly Property DewPoint As Double
            Get
                Return Reading("DewPoint")
            End Get
        End Property

        Public ReadOnly Property RainRate As Double
            Get
                Return Reading("RainRate")
            End Get
        End Property

        Public ReadOnly Property SkyBrightness As Double
            Get
                Return Reading("SkyBrightness")
            End Get
        End Property

        Public ReadOnly Property Pressure As Double
            Get
                Return Reading("Pressure")
            End Get
        End Property

        Private Function Reading(ByVal sensor As String) As Double
            For Each line As String In File.ReadAllLines(ReadingsFile)
                Dim pair() As String = line.Split("="c)
                If pair.Length = 2 AndAlso pair(0).Trim() = sensor Then
                    Return Double.Parse(pair(1).Trim(), CultureInfo.InvariantCulture)
                End If
            Next
            Throw New NotImplementedException(sensor & " is not provided by " & Name)
        End Function
    End Class
End Namespace
