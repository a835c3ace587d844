Imports CommBase
Imports System.Data.OleDb
Imports C1.C1Report
Imports System.ComponentModel
Imports Cyrivik.DemoMaker

Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "
    'Required by the Component Designer 
#End Region

End Class 'AppointmentBookDataManager
