' Stand-in for the card-payment terminal's wrapper (a device; none here): it reports that no
' terminal is present, and a transaction is answered as not done.
Namespace SpanapiWrapper

    Public Class SpanInteg
        Public Const NoTerminal As Integer = -1

        ''' <summary>0 when a terminal answers on the port; here never.</summary>
        Public Function CheckExistance(ComPort As String) As Integer
            Return NoTerminal
        End Function

        ''' <summary>Fills Response with the terminal's XML reply and returns 0 on success; here the
        ''' reply says that no terminal is present.</summary>
        Public Function PerformMadaEcrTrxWithCom(ComPort As String, TrxType As String, Options As String, Amount As String, Reference As String,
                                                 Response As System.Text.StringBuilder, ByRef NoMessages As Long) As Long
            NoMessages = 0
            Response.Clear().Append("<Response><Result English=""NO TERMINAL"" Arabic="""" /><CardScheme ID="""" /></Response>")
            Return NoTerminal
        End Function
    End Class

End Namespace
