Option Strict Off
Option Explicit On

Imports CommBase
Imports System.Data.OleDb
Imports C1.C1Report
Imports System.ComponentModel
Imports Cyrivik.DemoMaker
Imports Cyrivik.AppointmentBook.ReportsDesigns
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports System.Windows.Forms

Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "
    'Required by the Component Designer 
#End Region

End Class 'AppointmentBookDataManager
