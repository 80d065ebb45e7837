* Cona: {2}
Zunanji ovoj
#101 15 10 6 6 7 7 7 6 7 6 6 8 9 s7
!Naziv|Tip|Smer|Naklon [°]|A [m²]|As [m²]|U [W/m²K]|b|Ht [W/K]|g|Fs|U ustreza|Difuzija
|||||||||||||
Notranje konstrukcije
#102 30 22 12 12 12 12 s8
!Naziv|Tip|A [m²]|U [W/m²K]|Ht [W/K]|Ustreza
||||||
Toplotni mostovi
#103 52 16 16 16 s8
!Toplotni most|Dolžina [m]|ψ (W/mK)|Ht [W/K]
||||
