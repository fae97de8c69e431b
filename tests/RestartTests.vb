''' <summary>What the program keeps in its registry key between two starts.</summary>
Public Class RestartTests
    <Fact>
    Public Sub AFirstStartUsesTheDefaults()
        ' With no saved key, every value comes from the defaults. The alarm line is expected with
        ' today's date in yyyy-MM-dd form, so the check holds on any day.
        Dim report As String = Child("report")
        For Each line As String In {"SelFont=0", "Switch24=False", "KeepTop=False", "ShowInTray=True", "ClickSound=True",
                                    "Wav=Sound01.wav", "Countdown=00.00.00|", "Location=100,100", "World0=Canberra *,|au%GMT+10:00|7|0|True",
                                    "Alarm0=00:00|" & Now.ToString("yyyy-MM-dd") & "|False|False|False|Everyday|1|"}
            Assert.Contains(line, report)
        Next
    End Sub

    <Fact>
    Public Sub SettingsAlarmsCountdownAndWorldClockComeBackAfterClosing()
        ' The same home is passed to both Child calls, so the report run reads back what the
        ' change run left behind when it closed.
        Dim home As String = NewHome()
        ' The close picture ends the program without an exception.
        Assert.DoesNotContain("Exception", Child("change", home))
        ' Each expected line is a key=value pair, with bars separating the fields, and Contains
        ' only needs it to appear somewhere in the report.
        Dim report As String = Child("report", home)
        For Each line As String In {"SelFont=2", "Switch24=True", "KeepTop=True", "Countdown=01.30.05|tea", "Location=120,115",
                                    "World2=Mumbai,|in%GMT+05:30|india.cities|1|False",
                                    "Alarm0=19:05|2027-03-04|True|True|False|Everyday|1|dentist",
                                    "Alarm1=01:00|" & Now.ToString("yyyy-MM-dd") & "|False|False|True|Monthly|15|"}
            Assert.Contains(line, report)
        Next
    End Sub
End Class
