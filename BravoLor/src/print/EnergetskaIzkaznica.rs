@header
* ENERGETSKA IZKAZNICA STAVBE (računska)
@body
= Energetska izkaznica stavbe
Št. izkaznice: {101}   Velja do: {102}   Vrsta stavbe: {103}
Stavba: {201}   Namembnost: {202}   Leto izdelave: {203}
Naslov: {204}, {205}   Katastrska občina: {206}   Parcela: {207}   Koordinati: X {208}, Y {209}
~200 1
|> Fotografija stavbe
* Letna potrebna toplota za ogrevanje: {302}   Razred: {301}   Referenčna klima: {303}
~300 1
|
* Dovedena energija za delovanje stavbe: {401}
~400 1
|
* Primarna energija in emisije CO2: {501}
~500 1
|
* Podatki o stavbi in podnebju
Au = {701} m²   Ve = {702} m³   A = {703} m²   f0 = {704} m⁻¹
Temperaturni primanjkljaj: {801} Kdan   Povprečna letna temperatura: {802} °C   Projektna temperatura: {803} °C   {804}{805}
* Dovedena energija po rabah
#0 40 20 20
!Raba|kWh/a|kWh/m²a
|Ogrevanje|{901}|{909}
|Hlajenje|{902}|{910}
|Prezračevanje|{903}|{911}
|Vlaženje|{904}|{912}
|Topla voda|{905}|{913}
|Razsvetljava|{906}|{914}
|Drugo|{907}|{915}
!Skupaj|{908}|{916}
Primarna energija: {917} kWh/a   Emisije CO2: {918} kg/a   Energija iz OVE: {919} kWh/a
~900 1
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
