' Does a COM client's part, late bound: Example URL USER PASSWORD NAME REGCODE
Module Example

    Sub Main(ByVal args() As String)
        Try
            ' Any failure in Run, including a missing argument or a COM class that cannot be
            ' created, is written to standard error and ends with exit code 1 rather than an
            ' unhandled exception.
            Run(args)
        Catch ex As Net.WebException When TypeOf ex.Response Is Net.HttpWebResponse
            ' Mono's message leaves out the HTTP status, so it is read from the response.
            Console.Error.WriteLine("error: HTTP " & CInt(CType(ex.Response, Net.HttpWebResponse).StatusCode) & " " & CType(ex.Response, Net.HttpWebResponse).StatusDescription)
            Environment.ExitCode = 1
        Catch ex As Exception
            Console.Error.WriteLine("error: " & ex.Message)
            Environment.ExitCode = 1
        End Try
    End Sub

    Sub Run(ByVal args() As String)
        ' CreateObject finds the class by its registered ProgID, and every member use on this
        ' Object is resolved late, at run time, as a COM client's calls would be.
        Dim service As Object = CreateObject("ZenteMex.Interop.MelraZoService")
        service.Url = args(0)
        service.UserName = args(1)
        service.Password = args(2)
        ' Init is called only after Url, UserName and Password are set, the same order the tests
        ' use.
        service.Init()
        Console.WriteLine(service.findCompanies(args(3), 10).xml)
        Dim regCode As String = args(4)
        Console.WriteLine("isRegCodeValid: " & service.isRegCodeValid(regCode))
        Console.WriteLine("getName: " & service.getName(regCode))
        Console.WriteLine("getRegistryName: " & service.getRegistryName(regCode))
        Console.WriteLine("getVATNo: " & service.getVATNo(regCode))
        ' Each result is printed by reflection, one line per public property, so no result type
        ' has to be known when this compiles.
        For Each result As Object In {service.getBasicData(regCode), service.getContactData(regCode), service.getLegalPostAddress(regCode)}
            Console.WriteLine(result.GetType().Name & ":")
            For Each member As Reflection.PropertyInfo In result.GetType().GetProperties()
                Console.WriteLine("  " & member.Name & ": " & member.GetValue(result))
            Next
        Next
    End Sub
End Module
