''' <summary>
''' Checks the parameter list grid: a row beyond its end makes it grow, each value type gets its own
''' text, and the access level decides which cells turn white. The grid and M99GV.ZugriffsLevel are
''' shared state, so the level is set before each display call that depends on it.
''' </summary>
Public Class ParameterlisteTests
    ''' <summary>The list grows to take a row beyond its end, formats D, L and S values, and whitens "*" rows only above level 0.</summary>
    Public Sub RowsGrowAndValuesAreFormatted()
        Dim grid = Parameterliste.ParListe
        ' After initialising with 2 the grid holds 3 rows, so row 5 in the next call lies past its
        ' end and the grid must grow to 7 rows.
        Parameterliste.Call_Initialisieren(2)
        Check.Equal(3, grid.RowCount)
        M99GV.ZugriffsLevel = 0
        M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(12, 1.25, "1.25", "*Limit", 5, "D", "b")
        Check.Equal(7, grid.RowCount)
        ' The D value 1.25 shows with three decimals and a comma as the decimal sign.
        Check.Equal("1,250", grid.Rows(5).Cells(2).Value)
        Check.Equal("*Limit", grid.Rows(5).Cells(1).Value)
        Check.Equal("b", grid.Rows(5).Cells(4).Value)
        Check.IsTrue(grid.Rows(5).Cells(2).Style.BackColor <> Color.White, "locked at level 0")
        M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(13, 7.6, "7.6", "Count", 6, "L", "z")
        ' An L value is rounded to a whole number: 7.6 shows as 8.
        Check.Equal("8", grid.Rows(6).Cells(2).Value)
        M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(14, 0, "Sensor A  ", "Name", 4, "S", "z")
        ' An S value shows the text argument unchanged, trailing spaces kept.
        Check.Equal("Sensor A  ", grid.Rows(4).Cells(2).Value)
        ' At level 1 the *Limit row's value cell turns white, while the Count row has no leading *
        ' and stays coloured.
        M99GV.ZugriffsLevel = 1
        M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(12, 1.25, "1.25", "*Limit", 5, "D", "b")
        Check.Equal(Color.White, grid.Rows(5).Cells(2).Style.BackColor)
        M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(13, 7.6, "7.6", "Count", 6, "L", "z")
        Check.IsTrue(grid.Rows(6).Cells(2).Style.BackColor <> Color.White, "only * rows are white")
    End Sub
End Class
