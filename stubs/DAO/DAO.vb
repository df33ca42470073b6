' Stand-in for the COM library DAO (Data Access Objects), which cannot be had here.
' The program only creates one engine object (UpgradeSupport.vb) and calls nothing on it.
Namespace DAO
    Public Interface DBEngine
    End Interface

    Public Class DBEngineClass
        Implements DBEngine
    End Class
End Namespace
