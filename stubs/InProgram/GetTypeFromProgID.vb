' Stand-in for System.Type.GetTypeFromProgID, compiled into the program. Mono has no COM
' registry and throws NotImplementedException; this looks for a class carrying the ProgId
' (case-insensitive) in the program and its referenced assemblies, then asks the framework.
Option Explicit On
Imports System.Reflection
Imports System.Runtime.InteropServices

Module ProgIdStandIn

    Public Function GetTypeFromProgID(ByVal progID As String) As Type
        Dim asm As Assembly = Assembly.GetExecutingAssembly()
        Dim list As New List(Of Assembly) From {asm}
        For Each ref As AssemblyName In asm.GetReferencedAssemblies()
            Try
                list.Add(Assembly.Load(ref))
            Catch ex As Exception
            End Try
        Next
        For Each a As Assembly In list
            For Each t As Type In a.GetExportedTypes()
                Dim attr As ProgIdAttribute = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
                If attr IsNot Nothing AndAlso String.Equals(attr.Value, progID, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
        Next
        Try
            Return Type.GetTypeFromProgID(progID)
        Catch ex As NotImplementedException
            Return Nothing
        End Try
    End Function

End Module
