@header
* IZPIS KONSTRUKCIJ
Stavba: {1}   Cona: {2}
@body
