''' <summary>
''' Contract for a form or control bound to an Ogrevalo object: an edit-mode flag with its setter
''' routine, routines moving data between object and form, and a Boolean field check.
''' </summary>
Public Interface cOgrevalaOnly_I
    Property Ogrevalo() As Ogrevalo
    Property EditMode() As Boolean
    Sub setEditMode()

    Sub HideWhenFormulas()
    Sub LoadDataFromForm()
    Sub PodatkiToForm()
    Function PreveriPolja() As Boolean
    Sub InformativniIzracun()
    Sub NapolniPoProjektu()
    Sub NapolniDovoljeno()
End Interface
