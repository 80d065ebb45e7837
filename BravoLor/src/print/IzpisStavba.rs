@header
* ANALIZA STAVBE
Stavba: {1}
@body
Uporabna površina: {2}   Prostornina: {3}   Površina ovoja: {4}   Faktor oblike: {5}
* Toplotna zaščita
#101 52 16 16 16
!Zahteva|Vrednost|Dovoljeno|Ustreza
||||
* Obremenitve in potrebna energija
#102 40 20 20 20
!Veličina|Skupaj|Na m³|Na m²
||||
* Energijske zahteve
#103 52 16 16 16
!Zahteva|Vrednost|Dovoljeno|Ustreza
||||
