' Reports crashes: startup hooks the domain-wide unhandled-exception event, and the handler shows
' each referenced assembly's expected and actually loaded versions, plus the exception message, in
' a critical message box.
Imports System.Reflection

Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Registered during startup so that later unhandled exceptions in this domain reach
            ' the handler.
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf MyExceptionHandler
        End Sub


        Public Sub MyExceptionHandler(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
            ' can access the unhandled exception here.
            Dim e As Exception = DirectCast(args.ExceptionObject, Exception)


            Dim msg As String = ""
            Try
                msg = "Assembly References: "
                Dim refs() As AssemblyName
                refs = System.Reflection.Assembly.GetExecutingAssembly.GetReferencedAssemblies
                Dim refA As AssemblyName
                For Each refA In refs
                    msg += vbCrLf & refA.Name & ", ver: " & refA.Version.ToString
                    ' Loading by full name shows which version the runtime really resolves. A
                    ' failed load jumps to the Catch, which keeps the lines already built.
                    Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.Load(refA.FullName)
                    msg &= ", loaded: " & asm.GetName.Version.ToString
                Next
            Catch ex As exception
                msg &= ex.message
            End Try
            ' Appended even when the assembly listing failed partway.
            msg &= vbCrLf & vbCrLf & e.Message
            MsgBox(msg, MsgBoxStyle.Critical, "nView Critical Error")
        End Sub

    End Class

End Namespace
