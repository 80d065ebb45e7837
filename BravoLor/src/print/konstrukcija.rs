* {1}
Tip: {2}   U = {3} W/m²K   U ustreza: {4}   Difuzija: {5}
#100 46 18 18 18
!Sloj|d [cm]|λ [W/mK]|ρ [kg/m³]
||||
