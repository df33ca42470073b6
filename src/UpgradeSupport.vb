Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' One shared DAO engine, created when this module is first touched.
''' </summary>
Module UpgradeSupport
    '''<summary>
    '''The singleton instance of the DBEngine class.
    '''</summary>
    Friend DAODBEngine_definst As DAO.DBEngine = New DAO.DBEngineClass()
End Module
