''' <summary>
''' Contract for a form or control bound to a GeneratorTV object: an edit-mode flag, a cbPrivzete
''' checked state, routines moving data between object and form, and a Boolean field check.
''' </summary>
Public Interface cGTVOnly_I
    Property Generator() As GeneratorTV
    Property cbPrivzete_Checked() As Boolean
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
