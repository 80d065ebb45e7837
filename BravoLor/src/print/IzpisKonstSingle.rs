@header
* IZPIS KONSTRUKCIJE
Stavba: {1}   Cona: {2}
@body
