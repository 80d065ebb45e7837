''' <summary>
''' Converts a code from one scheme into the code another scheme expects, using a two-level Select
''' Case. The outer level picks the category by tipVrednosti, and the inner level maps vrednost.
''' Every result is a string. Most are small numeric codes, but konstrukcija_smer yields degrees and
''' virEnergije yields display text with a unit. An unlisted value falls to a per-category default,
''' which is often the same as the result of a listed value, so a result cannot be mapped back to
''' its input. An unrecognized category returns an empty string.
''' </summary>
Public Class pretvorbe

#Region "Metode"

    ''' <summary>
    ''' Both arguments are matched as whole strings, so "01" under gradnja is not "1" and falls to
    ''' the default "1". A Nothing argument matches no listed case and reaches Case Else.
    ''' </summary>
    Public Shared Function VrednostRegister(tipVrednosti As String, vrednost As String) As String
        Select Case tipVrednosti
            Case "gradnja"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    ' "2" and "3" both give "2", so the result does not show which of them came
                    ' in.
                    Case "2", "3"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "lega_stavbe"
                Select Case vrednost
                    ' Letters map to digits in order: A gives "1", B gives "2", C gives "3". Any
                    ' other value gives "1", the same as A.
                    Case "A"
                        Return "1"

                    Case "B"
                        Return "2"

                    Case "C"
                        Return "3"

                    Case Else
                        Return "1"
                End Select

            Case "zavetrovanost"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "vent"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    ' Folds values the same way as gradnja: "2" and "3" both give "2", and
                    ' everything else gives "1".
                    Case "2", "3"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "element_tip"
                Select Case vrednost
                    ' Many inputs share one result. For example, "24" gives "1" and "29" gives
                    ' "4". No input produces "3" or "11", and unlisted values give "1", the same
                    ' as "1", "2", "4" and "24".
                    Case "1", "2", "4", "24"
                        Return "1"

                    Case "16"
                        Return "2"

                    Case "5", "29"
                        Return "4"

                    Case "20"
                        Return "5"

                    Case "8", "17", "18"
                        Return "6"

                    Case "23"
                        Return "7"

                    Case "27", "9", "10"
                        Return "8"

                    Case "30", "21", "22"
                        Return "9"

                    Case "26", "28", "6", "7"
                        Return "10"

                    Case "19"
                        Return "12"

                    Case Else
                        Return "1"
                End Select

            Case "konstrukcija_smer"
                Select Case vrednost
                    ' The eight codes are spaced 45 degrees apart, starting with "S" at 0. For
                    ' example, "SV" gives "45" and "J" gives "180". An unlisted code gives "0",
                    ' the same as "S".
                    Case "S"
                        Return "0"

                    Case "SV"
                        Return "45"

                    Case "V"
                        Return "90"

                    Case "JV"
                        Return "135"

                    Case "J"
                        Return "180"

                    Case "JZ"
                        Return "225"

                    Case "Z"
                        Return "270"

                    Case "SZ"
                        Return "315"

                    Case Else
                        Return "0"

                End Select

            Case "sencila"
                Select Case vrednost
                    ' Only "1" gives "2"; an input of "2", like anything else, gives "1".
                    Case "1"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "ogrevala"
                Select Case vrednost
                    ' Five output codes are used ("1", "3", "4", "5", "6"), and none of the
                    ' branches returns "2". For example, "14" gives "3" and "10" gives "6".
                    Case "1", "3", "14", "15", "16"
                        Return "3"

                    Case "2", "4", "5", "6"
                        Return "1"

                    Case "7", "8", "9", "10"
                        Return "6"

                    Case "11", "12"
                        Return "5"

                    Case "13"
                        Return "4"

                    Case Else
                        Return "1"
                End Select

            Case "ogre_reg"
                Select Case vrednost
                    ' Every input from "1" to "18" is listed once, folded into six results. For
                    ' example, "3" and "15" both give "3", and "12" and "17" both give "5".
                    Case "1", "2", "7", "8", "9", "10", "13"
                        Return "1"

                    Case "11", "14"
                        Return "2"

                    Case "3", "15"
                        Return "3"

                    Case "4", "16"
                        Return "4"

                    Case "5", "12", "17"
                        Return "5"

                    Case "6", "18"
                        Return "6"

                    Case Else
                        Return "1"
                End Select

            Case "ogrevalni_vrsta"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case "3"
                        Return "3"

                    ' "4" gives "5", so this category never returns "4".
                    Case "4"
                        Return "5"

                    Case Else
                        Return "1"
                End Select

            Case "os_rc_tip"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "os_ht_vrsta"
                Select Case vrednost
                    ' "2" and "6" give "1", the same as the default, so only the six values on
                    ' this line give "2".
                    Case "1", "3", "4", "5", "7", "8"
                        Return "2"

                    Case "2", "6"
                        Return "1"

                    Case Else
                        Return "1"
                End Select

            Case "namenDelovanje"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case "3"
                        Return "3"

                    Case Else
                        Return "1"
                End Select

            Case "namenDelovanjeTP"
                Select Case vrednost
                    ' "1" and "3" give "2", while "2" gives "1", so this mapping is not the
                    ' identity used by namenDelovanje.
                    Case "1"
                        Return "2"

                    Case "2"
                        Return "1"

                    Case "3"
                        Return "2"

                    Case Else
                        Return "1"
                End Select

            Case "namestitev"
                Select Case vrednost
                    ' "1" and "2" are swapped, and any other value gives "1".
                    Case "1"
                        Return "2"

                    Case "2"
                        Return "1"

                    Case Else
                        Return "1"

                End Select

            Case "vrsta_gt"
                Select Case vrednost
                    ' The default "6" equals the result for "7", so an unlisted value such as "13"
                    ' is indistinguishable from "7".
                    Case "18"
                        Return "3"

                    Case "7"
                        Return "6"

                    Case "1", "2", "3", "4", "31", "32", "33", "34"
                        Return "7"

                    Case "10", "11", "12"
                        Return "8"

                    Case "6", "9", "36"
                        Return "11"

                    Case "5", "8", "19", "35"
                        Return "12"

                    Case Else
                        Return "6"
                End Select

            Case "virEnergije"
                Select Case vrednost
                    ' The results are display labels with a unit in square brackets rather than
                    ' codes. The default returns the same label as "1".
                    Case "1"
                        Return "Zemeljski plin [kWh]"

                    Case "2"
                        Return "Ekstra lahko kurilno olje [l]"

                    Case "3"
                        Return "Lesna biomasa [kg]"

                    Case "4"
                        Return "Elektrika [kWh]"

                    Case "5"
                        Return "Daljinska toplota [kWh]"

                    Case "6"
                        Return "Sprejemniki son&#269;ne energije [kWh]"

                    Case "7"
                        Return "UNP_kapljevina [l]"

                    Case Else
                        Return "Zemeljski plin [kWh]"

                End Select

            Case "reg_gt"
                Select Case vrednost
                    ' Each listed code moves up by one ("1" gives "2" and "2" gives "3"), and
                    ' anything else gives "1".
                    Case "1"
                        Return "2"

                    Case "2"
                        Return "3"

                    Case Else
                        Return "1"
                End Select

            Case "do_vrsta"
                Select Case vrednost
                    Case "14", "16"
                        Return "1"

                    Case "20"
                        Return "2"

                    Case "21"
                        Return "3"

                    ' This is the only category whose default is an empty string, which matches
                    ' the result for an unknown category, so the caller cannot tell the two cases
                    ' apart.
                    Case Else
                        Return ""

                End Select

            Case "do_tip"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case "3"
                        Return "3"

                    Case "4"
                        Return "4"

                    Case Else
                        Return "1"
                End Select

            Case "tc_vrsta"
                Select Case vrednost
                    ' "1" and "4" are swapped, "2" and "3" keep their values, and any other value
                    ' gives "5".
                    Case "1"
                        Return "4"

                    Case "2"
                        Return "2"

                    Case "3"
                        Return "3"

                    Case "4"
                        Return "1"

                    Case Else
                        Return "5"
                End Select

            Case "sse_vrsta"
                Select Case vrednost
                    ' Only "3" and "4" give a result other than "5"; "1", "2" and all unlisted
                    ' values give "5".
                    Case "1", "2"
                        Return "5"

                    Case "3", "4"
                        Return "2"

                    Case Else
                        Return "5"
                End Select

            Case "pv_vrsta"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    ' "3", "4" and "5" collapse to "3". The default "5" is never produced by a
                    ' listed input, and no input gives "4".
                    Case "3", "4", "5"
                        Return "3"

                    Case Else
                        Return "5"
                End Select

            Case "pv_vgradnja"
                Select Case vrednost
                    Case "1"
                        Return "1"

                    Case "2"
                        Return "2"

                    Case "3"
                        Return "3"

                    Case Else
                        Return "1"
                End Select

            ' An unrecognized tipVrednosti, including Nothing, returns an empty string instead of
            ' raising an error.
            Case Else
                Return ""
        End Select


    End Function

#End Region

End Class
