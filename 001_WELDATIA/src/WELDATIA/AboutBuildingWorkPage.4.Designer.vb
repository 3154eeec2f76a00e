Namespace WELDATIA
Partial Class AboutBuildingWorkPage
    Inherits WorkPageFormBase

End Class
End Namespace
