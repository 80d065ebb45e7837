' The zone helpers for intermittent heating and internal gains.
Public Class PomocTests

    <Fact>
    Public Sub EquivalentTemperatureWeighsDayAndNightHours()
        Using f As New BravoLor.CalcPomoc
            f.Type = BravoLor.CalcPomoc.CalcType.Temperatura
            f.SetZacetneVrednosti(12, 22, 20)
            f.Show()
            f.bntOK.PerformClick()
            ' 12 h at 22 and 12 h at 18 (the night value that keeps the average 20)
            Assert.Equal(20.0, f.CalculateValue, 6)
        End Using
    End Sub

    <Fact>
    Public Sub InternalGainsOfHousingAreCappedAtFour()
        Using f As New BravoLor.CalcPomoc
            f.SifraNamembnosti = "111"
            f.Type = BravoLor.CalcPomoc.CalcType.Viri
            f.SetZacetneVrednosti(24, 6, 6)
            f.Show()
            f.bntOK.PerformClick()
            Assert.Equal(4.0, f.CalculateValue, 6)
            Assert.Equal(4.0, f.DanTemp, 6)
        End Using
    End Sub

    <Fact>
    Public Sub AClearedGainsFieldLeavesTheDialogWorking()
        Using f As New BravoLor.CalcPomoc
            f.Type = BravoLor.CalcPomoc.CalcType.Viri
            f.SetZacetneVrednosti(12, 6, 3.5)
            f.Show()
            f.txtDanTemp.MyText = ""
            Sprozi(f.txtDanTemp, "OnLeave")
            f.bntOK.PerformClick()
            ' 12 h at 0 and 12 h at 1
            Assert.Equal(0.5, f.CalculateValue, 6)
        End Using
        ' summer: by day 2 W/m² + 500 W and two people over 100 m², by night 2.7 W/m²
        Using f As New BravoLor.CalcViriP
            f.SetZacetneVrednosti(12, 6, 2, 500, 2, 100)
            f.Show()
            f.txtStLjudi.MyText = ""
            f.bntOK.PerformClick()
            Assert.Equal(6.0, f.CalculateValue, 6)
        End Using
    End Sub

End Class
