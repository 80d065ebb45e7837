@header
* IZKAZ ENERGIJSKIH LASTNOSTI STAVBE
@body
* 1 Splošni podatki
Investitor: {101}
Stavba: {102}   Kraj: {103}   Ulica: {104}
Katastrska občina: {105}   Parcela: {106}   Koordinati: X {107}, Y {108}
Namembnost: {109}   Etažnost: {110}   Status: {116}
#110 40 10
|Stanovanjska stavba|X
|Nestanovanjska stavba|X
Projektivno podjetje: {111}   Projektant: {112}   Izdelovalec: {113}
Št. elaborata: {114}   Datum: {115}   Stavba dosega raven: {117}
* 2 Podatki o stavbi in podnebju
Au = {201} m²   Ve = {202} m³   A = {203} m²   f0 = {204} m⁻¹
Temperaturni primanjkljaj: {205} Kdan   Povprečna letna temperatura: {207} °C   {206}{208}{209}{210}
* Zunanje konstrukcije
#105 35 20 15 15 15 s8
!Konstrukcija|Vrsta|A [m²]|U [W/m²K]|Umax [W/m²K]
|||||
* Okna in vrata
#106 34 14 13 13 13 13 s8
!Naziv|Smer, naklon|A [m²]|U [W/m²K]|Umax [W/m²K]|g
||||||
* 3 Energijske zahteve
#108 52 24 24
!Kazalnik|Vrednost|Največ dovoljeno
|H'T [W/m²K]|{301}|{302}
|Qp [kWh/a]|{303}|{304}
|QNH [kWh/a]|{305}|{306}
|QNC [kWh/a]|{307}|{308}
!Letna potrebna toplota za ogrevanje||
|QNH/Au [kWh/m²a], stanovanjska stavba|{309}|{310}
|QNH/Ve [kWh/m³a], stanovanjska stavba|{311}|{312}
|QNH/Au [kWh/m²a], nestanovanjska stavba|{313}|{314}
|QNH/Ve [kWh/m³a], nestanovanjska stavba|{315}|{316}
* 4 Primarna energija in emisije CO2
Qp/Au = {401} kWh/m²a   Qp/Ve = {402} kWh/m³a   CO2 = {403} kg/a   CO2/Au = {404} kg/m²a   CO2/Ve = {405} kg/m³a
#111 40 10
!Zahteva za primarno energijo|
|za stanovanjske stavbe|velja
|za nestanovanjske stavbe|velja
* 5 Obnovljivi viri energije {211}
#109 60 20 20
!Izpolnitev zahteve glede OVE|Vrednost|Ustreza
!Delež OVE v končni energiji (več kot 25 %)||
|Delež OVE [%]||
!Izjeme: sončna energija||
|Sončno obsevanje [kWh/a]||
!Izjeme: biomasa, geotermalna energija, toplota okolja||
|Trdna biomasa [kWh/a]||
|Geotermalna energija [kWh/a]||
|Toplota okolja [kWh/a]||
!Izjeme: drugo||
|Daljinsko ogrevanje ali hlajenje [kWh/a]||
|Končna energija [kWh/a]||
|Sprejemniki sončne energije||
* 6 Izdelovalec
Projektivno podjetje: {501}   Projektant: {502}   Izdelovalec: {503}   Št. elaborata: {504}
Kraj: {505}   Datum: {506}
