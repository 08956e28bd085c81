' Entry point that creates the main form, keeps it in a shared field, and runs it.
Option Strict Off

Namespace WinUsbDemo
Public Class TransistorMeasureMain

    Friend Shared frmMy As Global.TransistorMeasurement.TransistorMeasurement.frmMain
    Public Shared Sub Main()

        frmMy = New Global.TransistorMeasurement.TransistorMeasurement.frmMain
        ' Blocks here until this form closes, then the program ends.
        Application.Run(frmMy)

    End Sub

End Class
End Namespace
