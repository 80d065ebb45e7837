@header
* ENERGETSKA IZKAZNICA STAVBE (merjena)
@body
= Energetska izkaznica stavbe
Št. izkaznice: {101}   Velja do: {102}   Vrsta stavbe: {103}
Stavba: {201}   Namembnost: {202}   Leto izgradnje: {203}
Naslov: {204}, {205}   Katastrska občina: {206}   Parcela: {207}   Koordinati: X {208}, Y {209}
Uporabna površina: {701} m²
~200 1
|> Fotografija stavbe
* Dovedena toplota
~300 1
|
* Dovedena električna energija
~400 1
|
* Primarna energija in emisije CO2
~500 1
|
* Energenti
#600 24 10 16 16 17 17 s8
!Energent|Enota|Povprečna letna raba|Energija [kWh/a]|Primarna energija|Emisije CO2
||||||
||||||
* Raba energije v stavbi
~700 1
|
* Izdelovalec
Izdelal: {601}, št. {602}   Odgovorni strokovnjak: {603}   Datum pregleda: {604}
Izdelovalec izkaznice: {605}, št. {606}   Datum izdelave: {607}
* Priporočeni ukrepi
#0 60 20
!Ukrep|P = priporočeno
|Toplotna izolacija zunanjih sten|> {3001:*}
|Toplotna izolacija strehe ali stropa|> {3002:*}
|Zamenjava oken in vrat|> {3003:*}
|Prezračevanje z vračanjem toplote|> {3004:*}
|Posodobitev ogrevalnega sistema|> {3005:*}
|Raba obnovljivih virov energije|> {3006:*}
