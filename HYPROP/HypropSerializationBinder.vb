Imports System.Runtime.Serialization

''' <summary>
''' Lets the BinaryFormatter build only the program's own classes from a project or template file.
''' Their fields hold numbers, strings, dates and arrays of these, which never pass a binder, so
''' every file the program writes reads as before. Any other type in a file stops the loading.
''' </summary>
Public Class HypropSerializationBinder
    Inherits SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim Own As Reflection.Assembly = GetType(HypropSerializationBinder).Assembly
        Dim Found As Type = Nothing
        If New Reflection.AssemblyName(assemblyName).Name = Own.GetName().Name Then Found = Own.GetType(typeName)
        If Found IsNot Nothing Then Return Found
        Throw New SerializationException("The file holds the type '" & typeName & "', which no HYPROP file contains.")
    End Function

End Class
