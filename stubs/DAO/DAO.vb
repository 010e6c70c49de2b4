' Stand-in for the DAO COM library (Jet's DBEngine): the program only creates the engine object, it calls nothing on it.
Namespace DAO
    Public Interface DBEngine
    End Interface

    Public Class DBEngineClass
        Implements DBEngine
    End Class
End Namespace
