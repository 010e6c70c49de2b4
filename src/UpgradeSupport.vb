' Provides one DAO database engine instance shared across the assembly.
Option Strict Off
Option Explicit On

Imports DAO
Module UpgradeSupport
    Friend DAODBEngine_definst As DBEngine = New DBEngineClass()
End Module
