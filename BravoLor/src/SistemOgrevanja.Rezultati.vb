' Holds the heating system's monthly results in arrays indexed by month 0 to 11, plus yearly
' totals, and a routine that zeroes them all. X200 keeps its value in pX200 and recomputes it only
' when recalc is true. X300 only reads what SetX300 stored in pX300.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Collections
Imports Microsoft.VisualBasic
Partial Public Class SistemOgrevanja

#Region "Private"
   Private pX200() As Double
   Private pX300() As Double

#End Region

#Region "Properties"
#End Region


   Public OVE() As Double
   Public Toplota() As Double
   Public ToplotaW() As Double
   Public ElektricnaEnergija() As Double
   Public ElektricnaEnergijaW() As Double
   Public Qdsoll() As Double
   Public QdsollW() As Double
   Public Qdrhhsol() As Double
   Public QdrhhsolW() As Double
   Public Izjeme() As Double

   Public sumTCEGLeto As Double
   Public sumQhsl As Double
   Public sumQhgl As Double
   Public sumQloadhsol As Double

   Public Izgube As Double
   Public IzgubeW As Double
   Public Dobitki As Double
   Public DobitkiW As Double

#Region "functions & subs"

  
   ''' <summary>
   ''' Clears months 0 to 11 and all of Izjeme. Every monthly array must already hold at least 12
   ''' elements, or the indexing throws.
   ''' </summary>
   Private Sub PocistiVrednostiZanka()
       Dim i As Integer
       For i = 0 To 11
           pX200(i) = 0
           pX300(i) = 0
           Toplota(i) = 0
           ToplotaW(i) = 0
           ElektricnaEnergija(i) = 0
           ElektricnaEnergijaW(i) = 0
           OVE(i) = 0
           Qdsoll(i) = 0
           QdsollW(i) = 0
           Qdrhhsol(i) = 0
           QdrhhsolW(i) = 0
           Qoutsolw(i) = 0
       Next
       For i = 0 To Izjeme.Length - 1
           Izjeme(i) = 0
       Next
       sumco2Leto = 0
       primarnaEnergijaLeto = 0
       primarnaEnergija = 0
       sumOVELeto = 0
       sumco2 = 0
       sumTCEGLeto = 0
       sumQhsl = 0
       sumQhgl = 0
       sumQloadhsol = 0
       Izgube = 0
       Dobitki = 0
       IzgubeW = 0
       DobitkiW = 0

   End Sub

   Public Function X200(mesec As Short, Optional ByVal recalc As Boolean = False) As Double
       Dim x2 As Double
       Dim skupajUr As Double
       If recalc Then
           skupajUr = skupni.stDniMesec(mesec) * 24
           ' Monthly demand of 1 or less counts as zero. For a 31-day month (744 hours) and a
           ' ratio of 0.02, the result is 744 × 0.02 / 0.05 = 297.6 hours; at a ratio above 0.05
           ' it is the full 744.
           x2 = IIf(pQnh(mesec) <= 1, 0, pQnh(mesec)) / (pQn * skupajUr)
           If x2 <= 0.05 Then pX200(mesec) = skupajUr * x2 / 0.05 Else pX200(mesec) = skupajUr
       End If
       Return pX200(mesec)
   End Function

   Public Function X300(mesec As Integer) As Double
       Return pX300(mesec)
   End Function

   Private Function SetX300(ByVal mesec As Integer, ByVal Qhind As Double) As Double

       ' With one generator, or Vezava 0, the load is spread over the combined power of all
       ' generators.
       If pPodatki("StGen") <= 1 OrElse pPodatki("Vezava") = 0 Then
           pX300(mesec) = Qhind / pMocVsehGT
       Else
           ' Prioriteta 0 loads the last generator only with what the others cannot cover. With
           ' Qhind 35, total 40 and last 10, the result is (35 − 30) / 10 = 0.5.
           If pPodatki("Prioriteta") = 0 Then
               ' == Qwm = Qhind - Qhkap --oz. Qhind - (pMocVsehGT - pMocZadnjegaGT)
               pX300(mesec) = (Qhind - (pMocVsehGT - pMocZadnjegaGT)) / pMocZadnjegaGT
           Else ' Prioriteta = 1 prvoTVzaBremeniGT 
               ' == Qwm = Qhind
               '----dela GT-------------------------
               pX300(mesec) = Qhind / pMocVsehGT
           End If
       End If

   End Function


#Region "dolocanje vrednosti"
   ''' <summary>
   ''' Returns 1 outright when the first generator is ZaTV and runs automatically. Otherwise it sums
   ''' the ZaTV generators' shares, capped at 1. With no generators the result is 0.
   ''' </summary>
   Public Function DolociDelezZaQwm(mesec As Integer) As Double
       Dim ameh As Double = 0
       Dim gen As GeneratorToplote
       If pObjG IsNot Nothing AndAlso pObjG.Count > 0 Then
           gen = CType(pObjG(0), GeneratorToplote)
           If gen.ZaTV AndAlso CBool(gen("avtomaticnoDelovanje")) Then Return 1
           For Each tpr As GeneratorToplote In pObjG
               ' Month 0 reads key "del01". The values are percentages, so 60 and 50 sum to 1.1,
               ' which is capped to 1.
               If tpr.ZaTV Then ameh += tpr(String.Format("del{0:00}", mesec + 1)) / 100
           Next
       End If
       Return Min(ameh, 1)
   End Function

#End Region

#End Region

End Class
