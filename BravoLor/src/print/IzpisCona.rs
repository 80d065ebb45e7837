@header
* ANALIZA CONE
Stavba: {1}   Cona: {2}
@body
Površina: {1}   Srednja toplotna prehodnost: {5}   Faktor oblike: {9}
Transmisijske izgube: {13}   Ventilacijske izgube: {17}
* Ogrevanje
Moč: {2}   {3}   {4}
Energija: {10}   {11}   {12}
* Hlajenje
Moč: {6}   {7}   {8}
Energija: {14}   {15}   {16}

#101 19 6 6 6 6 6 6 6 6 6 6 6 6 7 s7
!Ogrevanje [kWh]|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec|Skupaj
|Transmisijske izgube
|Prezračevalne izgube
|Notranji viri
|Sončno sevanje
|Izkoristek dobitkov
|Potrebna toplota

#102 19 6 6 6 6 6 6 6 6 6 6 6 6 7 s7
!Hlajenje [kWh]|Jan|Feb|Mar|Apr|Maj|Jun|Jul|Avg|Sep|Okt|Nov|Dec|Skupaj
|Transmisijske izgube
|Prezračevalne izgube
|Notranji viri
|Sončno sevanje
|Izkoristek izgub
|Potrebni hlad
