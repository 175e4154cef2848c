' Stand-in for the host library NORVORA: the Assembly extensions that the plug-in calls.
Imports System.Runtime.CompilerServices

Namespace NORVORA
    Public Module AssemblyExtensions
        <Extension>
        Public Function LastWriteTime(oAssembly As Reflection.Assembly) As Date
            Return IO.File.GetLastWriteTime(oAssembly.Location)
        End Function

        <Extension>
        Public Function AssemblyVersion(oAssembly As Reflection.Assembly) As Version
            Return oAssembly.GetName.Version
        End Function
    End Module
End Namespace
