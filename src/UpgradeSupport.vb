Option Strict Off
Option Explicit On

''' <summary>
''' One Excel Interop Global object, created when the module is first used.
''' </summary>
Module UpgradeSupport
    'UPGRADE_NOTE: ExcelGlobal_definst obtenía una nueva instancia predeterminada.
    Friend ExcelGlobal_definst As New Microsoft.Office.Interop.Excel.Global
End Module
