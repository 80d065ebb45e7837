@header
* ELABORAT UČINKOVITE RABE ENERGIJE V STAVBAH
Stavba: {1}
@body
= Elaborat učinkovite rabe energije
* 1 Splošni podatki
Stavba: {101}
Investitor: {102}
Ulica: {103}   Kraj: {104}
Katastrska občina: {105}   Parcela: {106}
Namembnost: {107}
Projektant: {108}   Projektivno podjetje: {109}
Izdelovalec: {110}   Št. elaborata: {111}
Kraj: {112}   Datum: {113}   Stavba dosega raven: {114}
* 2 Podatki o stavbi in podnebju
Au = {201} m²   Ve = {202} m³   A = {203} m²   f0 = {204} m⁻¹
Temperaturni primanjkljaj: {205} Kdan   Povprečna letna temperatura: {206} °C   Projektna temperatura: {207} °C
#101 60 25 15
!Podatek|Vrednost|Enota
|||
* 3 Kazalniki energijske učinkovitosti
#102 52 16 16 16
!Kazalnik|Enota|Vrednost|Ustreza
||||
* 4 Dovedena toplota po mesecih
#103 24 6 5 5 5 5 5 5 5 5 5 5 5 5 7 s7
!Veličina|Enota|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec|Skupaj
|||||||||||||||
* 5 Električna energija po mesecih
#104 24 6 5 5 5 5 5 5 5 5 5 5 5 5 7 s7
!Veličina|Enota|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec|Skupaj
|||||||||||||||
* 6 Toplota sistemov ogrevanja in tople vode po mesecih
#105 24 6 5 5 5 5 5 5 5 5 5 5 5 5 7 s7
!Veličina|Enota|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec|Skupaj
|||||||||||||||
* 7 Cone
#106 40 15 15 15 15
!Cona|Au [m²]|Ve [m³]|QNH [kWh/a]|QNC [kWh/a]
|||||
* 8 Konstrukcije
#107 60 20 20
!Konstrukcija|A [m²]|U [W/m²K]
|||
