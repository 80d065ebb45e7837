@header
* {1}
Stavba: {2}
@body
