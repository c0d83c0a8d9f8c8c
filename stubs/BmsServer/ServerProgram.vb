' Stand-in for the BMS server: a console program that the client logs in to (see README).
Public Class ServerProgram
	Public Shared Function Main(args As String()) As Integer
		Console.WriteLine("BmsServer stand-in")
		Return 0
	End Function
End Class
