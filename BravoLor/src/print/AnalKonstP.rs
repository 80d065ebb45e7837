@header
* ANALIZA KONSTRUKCIJE
Stavba: {1}   Cona: {2} ({4})
Konstrukcija: {3}   Tip: {5}
@body
* Sestava konstrukcije
#100 40 15 15 15 15
!Sloj|d [cm]|λ [W/mK]|ρ [kg/m³]|sd [m]
|||||
U = {1} W/m²K (največ {2} W/m²K)

* Mesečni podatki
#101 22 6.5 6.5 6.5 6.5 6.5 6.5 6.5 6.5 6.5 6.5 6.5 6.5 s7
!|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec
|||||||||||||

* Kondenzacija vodne pare
#103 60 40
|Kondenzacija na površini|
|Kondenzacija v konstrukciji|
|Največja količina kondenzata|
|Dovoljena količina kondenzata|
