' Stands in for the namespace Syncfusion.Tools.Windows, which pickSkupinaMat.vb imports and uses
' nothing from. A namespace exists only through a type in it, hence this empty one.
Namespace Tools.Windows

    Friend Module ImenskiProstor
    End Module

End Namespace
