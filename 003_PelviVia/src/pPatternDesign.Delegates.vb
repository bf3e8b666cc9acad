' Declares parameterless delegate types and a direction enum for the pPatternDesign user control;
' none of these delegates takes arguments or returns a value.
Imports C1.Win.C1Command
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports DevExpress.Spreadsheet


Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl
#Region "Delegates"
    Public Delegate Sub delLoadIntialSettings()
    Public Delegate Sub LoadCompleteEventHandler()
    Public Delegate Sub LoadCompletedEventHandler()
    Private Delegate Sub deloadLastPattern()
    Public Delegate Sub After_grdSettings_CellClickEventHandler()

#End Region

    ''' <summary>
    ''' The explicit values 0 to 2 keep stored or compared integers stable even if members are
    ''' reordered.
    ''' </summary>
    Public Enum LoadScreenSelection As Integer
        Forward = 0
        Reverse = 1
        Both = 2
    End Enum

End Class
