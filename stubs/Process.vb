' A stand-in for the one member of System.Diagnostics.Process that the forms call: Start(address),
' with a mailto: or web address. It is NOT the real Process class. Under Mono on Linux the real
' Process.Start(address) finds xdg-open for such an address but never runs it, so the E-mail and Web
' Site buttons opened nothing; this hands the address unchanged to xdg-open (Debian's xdg-utils),
' which opens the system's mail program or browser. It is Friend, so other assemblies (the tests)
' still see the real Process.

' The project's root namespace is VelnoTro; Global puts this at System.Diagnostics.Process, where
' the forms' calls look for it.
Namespace Global.System.Diagnostics

    Friend NotInheritable Class Process

        ''' <summary>Runs xdg-open with the address, through the real Process (late bound, Strict off).</summary>
        Public Shared Sub Start(ByVal fileName As String)
            Dim mProcess As Object = Activator.CreateInstance(GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process"))
            mProcess.StartInfo = New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False}
            mProcess.Start()
        End Sub
    End Class

End Namespace
