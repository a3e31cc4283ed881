Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class HTTouristMaster
    Inherits System.Windows.Forms.Form

End Class
