''' <summary>
''' Checks start-up routines on a fresh database: the haiku search copying its matches into
''' Te俳句Copy, moStartBB loading fonts and writing today's KaisiBi, and the end of evaluation once
''' KaisiBi is more than thirty days old.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub SearchCopiesMatchingHaikuThroughTheStandIns()
        Ui.Run(Sub()
                   FreshDb()
                   AddHaiku(1, "2024-03-01", 1, 0, 0, 0, "春の句")
                   AddHaiku(2, "2024-05-01", 1, 0, 0, 0, "遅い春")
                   AddHaiku(3, "2024-03-02", 2, 0, 0, 0, "夏の句")
                   ' With moSW 12 and the dates 2/1 to 4/1, haiku 2 (May) falls outside and haiku
                   ' 3 has season 2, so only haiku 1 should be copied.
                   moMoj = ""
                   moSW = 12
                   moDyA = #2/1/2024#
                   moDyB = #4/1/2024#
                   moHaikuKensakuAA(1, 0, 0, 0)
                   ' moSW is shared by the routines, so it goes back to 0 for later jobs.
                   moSW = 0
               End Sub)
        Dim got = Rows("SELECT 俳句ID, 俳句, Ch FROM Te俳句Copy")
        Assert.Single(got)
        Assert.Equal("春の句", got(0)(1))
        Assert.Equal(True, got(0)(2))
    End Sub

    <Fact>
    Public Sub StartLoadsFontsAndRecordsTheFirstDay()
        Ui.Run(Sub()
                   FreshDb()
                   KyCh = 0
                   moStartBB()
                   Assert.Equal("IPAMincho", foNamA)
                   Assert.Equal(20.0F, foSaA)
                   Assert.Equal("IPAGothic", foNamN)
                   Assert.Equal(12.0F, foSaE)
                   Assert.Equal(0, KyCh)
                   ' A second start within the period still leaves KyCh at 0 and shows no message.
                   moStartBB()
                   Assert.Equal(0, KyCh)
                   Assert.Empty(Said)
               End Sub)
        Assert.Equal(Today, Rows("SELECT KaisiBi FROM TeSettei")(0)(0))
    End Sub

    <Fact>
    Public Sub EvaluationEndsThirtyDaysAfterTheFirstStart()
        Ui.Run(Sub()
                   FreshDb()
                   ' KaisiBi 31 days back is past the thirty days, so KyCh must become 2.
                   Exec("UPDATE TeSettei SET KaisiBi = '" & Today.AddDays(-31).ToString("yyyy-MM-dd") & " 00:00:00'")
                   KyCh = 0
                   moStartBB()
                   Assert.Equal(2, KyCh)
                   Assert.Contains("３０日", Said.Single())
               End Sub)
    End Sub

End Class
