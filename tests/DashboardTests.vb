''' <summary>Job 10: the report module opens with the dashboard figures (DeskTopDisplay on load).</summary>
Public Class DashboardTests

    <Fact>
    Public Sub OpensWithTheLastMonthsInputAmountCountAndWords()
        ' Starts from a fresh database, so only the rows inserted below feed the figures.
        TestEnv.NewDatabase()
        ' The two May 2024 rows make May the latest month, so the April row stays out; the
        ' expected 6,000 with count 2 is twice the 1000 + 2000 of those two May rows.
        Sql("insert into NPS (PYear, PMonth, NpsNumber, amt, PAO) values (2024, 5, '1000000000000001', 1000, @p0), (2024, 5, '1000000000000002', 2000, @p0), (2024, 4, '1000000000000001', 500, @p0)", pPAO)
        Sql("insert into EmpDetail (Emp_Name, [NPS Number]) values ('A', '1000000000000001'), ('B', '1000000000000002'), ('C', '1000000000000003')")
        ' Another PAO's later month and its totals are not this PAO's figures.
        Sql("insert into NPS (PYear, PMonth, NpsNumber, amt, PAO) values (2024, 6, '1000000000000009', 700, 'OTHER')")
        ' The OTHER rows here and in NPS_OLD must not move the 200.00 expected in Label36.
        Sql("insert into uploaddataNSDL_OLD (SCB, GCB, PAO) values (500, 500, @p0), (2000, 2000, 'OTHER')", pPAO)
        Sql("insert into NPS_OLD (amt, PAO) values (400, @p0), (100, 'OTHER')", pPAO)
        Dim f = OpenReportModule()
        Assert.True(f.GroupBox1.Visible)
        Assert.Equal("Input Amount For May-2024", f.Label1.Text)
        Assert.Equal("₹ 6,000.00 (2)", f.Label3.Text)
        Assert.Equal("₹ Six Thousand Rupees Only", f.Label8.Text)
        ' The 3 matches the three EmpDetail rows, while Label17 counts only the two numbers that
        ' have May rows.
        Assert.Equal("3", f.Label19.Text)
        Assert.Equal("Acual No. of Subscribers in May-2024", f.Label18.Text)
        Assert.Equal("2", f.Label17.Text)
        Assert.Equal("₹ 200.00", f.Label36.Text)
        CloseForms()
    End Sub

    <Fact>
    Public Sub OnAnEmptyDatabaseTheFiguresKeepTheirZeros()
        TestEnv.NewDatabase()
        Dim f = OpenReportModule()
        ' With no data, Label1 has no month name, the amounts stay "0" and no message is shown.
        Assert.Equal("Input Amount For Month ", f.Label1.Text)
        Assert.Equal("0", f.Label3.Text)
        Assert.Equal("0", f.Label36.Text)
        Assert.Empty(Seen)
        CloseForms()
    End Sub

End Class
