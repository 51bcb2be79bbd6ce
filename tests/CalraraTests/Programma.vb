''' <summary>
''' This test assembly as a program: it runs the start scenario named by the CALRARA_PROVA variable
''' (a Shared Sub of AvvioTests) and exits with 1 and the failure when it fails.
''' </summary>
Module Programma

    Public Const PROVA As String = "CALRARA_PROVA"

    Function Main() As Integer
        If Environment.GetEnvironmentVariable(PROVA) Is Nothing Then Return 2
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Try
            GetType(AvvioTests).GetMethod(Environment.GetEnvironmentVariable(PROVA)).Invoke(Nothing, Nothing)
            Return 0
        Catch ex As Reflection.TargetInvocationException
            Console.WriteLine(ex.InnerException.ToString())
            Return 1
        End Try
    End Function

End Module
