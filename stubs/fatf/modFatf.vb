' Stand-in for the billing program (Faturamento\fatf.exe) that the invoice screen starts to print a
' second copy: /u: user, /s: password, /f: what to print (month/year and invoice, or the print screen,
' group, month/year, invoice and e-mail flag). The billing program is not rebuilt: this one writes the
' request it was given, without the password, to fatf.log beside it and ends.
Namespace fatf

    Module modFatf

        Sub Main(ByVal args As String())
            Dim strPedido As String = String.Join(" ", args.Where(Function(a) Not a.StartsWith("/s:")))
            IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)), "fatf.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strPedido & Environment.NewLine)
        End Sub

    End Module

End Namespace
