''' <summary>The data layer BCGbd.BD against MariaDB (the schema loaded by scripts/test.sh).</summary>
Public Class DataLayerTests
    <Fact>
    Public Sub QueryInsertUpdateAndReadBack()
        ' Removes rows left behind by an earlier run that stopped midway, so the single-row counts
        ' below hold. LIKE 'dl-test%' matches both 'dl-test' and 'dl-test 2'.
        BD.QueryDelete("DELETE FROM QUERIES WHERE Name LIKE 'dl-test%'")
        Assert.Equal(1, BD.QueryInsert("INSERT INTO QUERIES (Name) VALUES ('dl-test')"))
        Assert.Equal(1, BD.QueryUpdate("UPDATE QUERIES SET Name='dl-test 2' WHERE Name='dl-test'"))
        Dim dt = BD.QueryView("SELECT Name FROM QUERIES WHERE Name LIKE 'dl-test%'")
        Assert.Equal("dl-test 2", dt.Rows(0)(0))
        Assert.Equal(1, BD.queryDataSet("SELECT * FROM QUERIES WHERE Name='dl-test 2'").Tables(0).Rows.Count)
        Assert.Equal(1, BD.QueryDelete("DELETE FROM QUERIES WHERE Name='dl-test 2'"))
    End Sub

    <Fact>
    Public Sub UpdateDataTableWritesChangedRowsByKey()
        ' A fresh schema may have no SETTINGS row, so one is added here. The Rows(0) reads below
        ' need that row.
        If BD.QueryView("SELECT * FROM SETTINGS").Rows.Count = 0 Then BD.QueryInsert("INSERT INTO SETTINGS (RUNNNG_TACTIC) VALUES (0)")
        Dim dt = BD.queryDataTable("SELECT * FROM SETTINGS")
        dt.Rows(0)("RUNNNG_TACTIC") = 1
        Assert.True(BD.UpdateDataTable(dt, "SETTINGS"))
        Assert.Equal(1, CInt(BD.QueryView("SELECT RUNNNG_TACTIC FROM SETTINGS").Rows(0)(0)))
        ' Resets RUNNNG_TACTIC to 0, the value the engine tests expect when they check the market
        ' lock.
        BD.QueryUpdate("UPDATE SETTINGS SET RUNNNG_TACTIC=0")
    End Sub

    <Fact>
    Public Sub AFailedStatementIsCountedAndGivesAnEmptyResult()
        Dim errors = BD.erroresCount
        ' A failed statement is reported as -1 by QueryUpdate, but as an empty table by QueryView.
        Assert.Equal(-1, BD.QueryUpdate("UPDATE NO_SUCH_TABLE SET X=1"))
        Assert.Equal(0, BD.QueryView("SELECT * FROM NO_SUCH_TABLE").Rows.Count)
        ' Each of the two failing calls adds one to erroresCount, so the count grows by exactly 2.
        Assert.Equal(errors + 2, BD.erroresCount)
    End Sub
End Class
