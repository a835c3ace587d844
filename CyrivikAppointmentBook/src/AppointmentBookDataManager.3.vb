Option Strict Off
Option Explicit On


Imports Cyrivik.AppointmentBook.ReportsDesigns
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Data.OleDb


Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

End Class '	AppointmentBookDataManager
