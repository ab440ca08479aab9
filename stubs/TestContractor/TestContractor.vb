' Stand-in for GUIDTATestContractor.exe, the outside contractor test tool that frmMain's
' Tools > Test contractor starts (not the real tool): it tests nothing and only shows what it got.
' Each group of four arguments (client id, login, password, contract company) is one contract:
' it writes one line per contract, the four values separated by tabs, to its console and to the
' file GUIDTATestContractor.txt in the current folder (the one GUIDta was started from), replacing it.
Imports System.IO

Module TestContractor
    Function Main(ByVal args As String()) As Integer
        Dim lines As New List(Of String)
        For i As Integer = 0 To args.Length - 1 Step 4
            lines.Add(String.Join(vbTab, args.Skip(i).Take(4)))
        Next
        Dim outFile As String = Path.GetFullPath("GUIDTATestContractor.txt")
        File.WriteAllLines(outFile, lines)
        Console.WriteLine(lines.Count & " contract(s), written to " & outFile)
        For Each line As String In lines
            Console.WriteLine(line)
        Next
        Return 0
    End Function
End Module
