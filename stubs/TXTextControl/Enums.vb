' Stands in for TX Text Control (TXTextControl): the enumerations the program names, written from its
' calls. The numbers matter where the program casts integers: CType(3, EditMode) is the designers'
' not-editable start and 1 what the Edit button sets; CType(3, ImageInsertionMode) inserts at the caret.

Public Enum StreamType
    RichTextFormat = 1
    InternalFormat = 2
    AdobePDF = 3
    MSWord = 4
    WordprocessingML = 5
End Enum

Public Enum BinaryStreamType
    RichTextFormat = 1
    InternalUnicodeFormat = 2
End Enum

''' <summary>Edit: everything can be typed in; any other mode: only text fields marked Editable.</summary>
Public Enum EditMode
    Edit = 1
    [ReadOnly] = 2
    ReadAndSelect = 3
    ReadOnlyAndSelectable = 4
    ProtectedEdit = 5
End Enum

''' <summary>How the designers ask the page to be shown; the stand-in shows every mode alike.</summary>
Public Enum ViewMode
    Normal = 0
    PageView = 1
    PrintLayout = 2
    PageMode = 3
    PageBreaks = 4
    NoTextBounds = 5
End Enum

Public Enum TableAddPosition
    Before = 1
    After = 2
    AfterRow = 3
End Enum

Public Enum HeaderFooterType
    Header = 1
End Enum

Public Enum HorizontalAlignment
    Center = 1
End Enum

Public Enum ImageInsertionMode
    AtTextCursor = 3
End Enum
