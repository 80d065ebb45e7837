' Stands in for the namespace CustomControl.OrientedTextControls, which cKonstrukcijaTla.5.vb
' imports (another spelling of OrientAbleTextControls) and uses nothing from. A namespace exists
' only through a type in it, hence this empty one.
Namespace OrientedTextControls

    Friend Module ImenskiProstor
    End Module

End Namespace
