''' <summary>
''' Stand-in for the machine clock, built only where there is no Windows: Microsoft.VisualBasic's
''' Today and TimeOfDay setters, which classSync.SyncTime calls, throw PlatformNotSupportedException
''' under Mono. These two members read the real clock and record the time they are asked to set,
''' one line on stderr, instead of changing the machine's clock.
''' </summary>
Module MachineClock
    Public Property Today() As Date
        Get
            Return DateAndTime.Today
        End Get
        Set(ByVal value As Date)
            Console.Error.WriteLine("machine clock: date set to " & value.ToString("yyyy-MM-dd"))
        End Set
    End Property

    Public Property TimeOfDay() As Date
        Get
            Return DateAndTime.TimeOfDay
        End Get
        Set(ByVal value As Date)
            Console.Error.WriteLine("machine clock: time set to " & value.ToString("HH:mm:ss"))
        End Set
    End Property
End Module
