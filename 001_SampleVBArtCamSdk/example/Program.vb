' Plays the caller's side: names the numbers that the DLL takes and returns.
Module Program
    Sub Main(args As String())
        Dim type = GetType(DLL_MESSAGE).Assembly.GetType(GetType(DLL_MESSAGE).Namespace & "." & args(0), True)
        For Each value In args.Skip(1)
            Console.WriteLine("{0} = {0:D}", [Enum].Parse(type, value))
        Next
    End Sub
End Module
