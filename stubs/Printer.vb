' Stands in for the printer device (the installed printers and the Windows print spooler), which
' cannot be had here. A print job is a text file written into a folder, so that a run can read
' what was printed.
'   MO_PRINTERS   the installed printers, names separated by ';' (unset: the one "MO Text Printer")
'   MO_PRINT_DIR  the folder the jobs go to (unset: the temp folder)
Imports System.IO
Imports System.Linq

Namespace MOPrinter

    Public Module PrinterDevice

        Private defaultPrinter_ As String
        Private jobCount As Integer

        Public Function InstalledPrinters() As String()
            Dim names() As String = (If(Environment.GetEnvironmentVariable("MO_PRINTERS"), "")).Split(";"c).
                Select(Function(n) n.Trim()).Where(Function(n) n <> "").ToArray()
            If names.Length = 0 Then names = New String() {"MO Text Printer"}
            Return names
        End Function

        ' Starts as the first installed printer; only an installed printer can be chosen.
        Public Property DefaultPrinter As String
            Get
                If defaultPrinter_ Is Nothing Then defaultPrinter_ = InstalledPrinters()(0)
                Return defaultPrinter_
            End Get
            Set(ByVal value As String)
                Dim installed As String = InstalledPrinters().FirstOrDefault(Function(n) String.Equals(n, value, StringComparison.OrdinalIgnoreCase))
                If installed Is Nothing Then Throw New ArgumentException("No printer named " & value & " is installed")
                defaultPrinter_ = installed
            End Set
        End Property

        Public Function PrintFolder() As String
            Dim folder As String = Environment.GetEnvironmentVariable("MO_PRINT_DIR")
            If String.IsNullOrEmpty(folder) Then folder = Path.GetTempPath()
            Directory.CreateDirectory(folder)
            Return folder
        End Function

        ' Writes one job as a new file "MO-print-<yyyyMMdd-HHmmss-fff>-<n>.txt" and returns its path.
        Public Function WriteJob(ByVal text As String) As String
            Dim folder As String = PrintFolder()
            Dim jobPath As String
            Do
                jobCount += 1
                jobPath = Path.Combine(folder, "MO-print-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & jobCount & ".txt")
            Loop While File.Exists(jobPath)
            File.WriteAllText(jobPath, text)
            Return jobPath
        End Function

    End Module

End Namespace
