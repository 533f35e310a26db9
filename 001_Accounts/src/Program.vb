Imports System.Globalization
Imports System.Threading

' The program's start.
Module Program
    Sub Main()
        Dim culture As CultureInfo = CType(CultureInfo.InvariantCulture.Clone(), CultureInfo)
        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Thread.CurrentThread.CurrentCulture = culture
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
    End Sub
End Module
