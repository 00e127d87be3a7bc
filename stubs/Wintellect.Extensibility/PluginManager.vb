' Stand-in for Wintellect.Extensibility (PluginManager): finds plug-in types in the assemblies of the plug-in folders.
Imports System.IO
Imports System.Reflection

Namespace Wintellect.Extensibility

    Public Enum PluginTrustLevel
        FullTrust
        SemiTrust
    End Enum

    ''' <summary>
    ''' What a type must offer to count as a plug-in: DefaultConstructor, a public constructor without parameters.
    ''' </summary>
    Public Enum PluginCriteria
        DefaultConstructor
    End Enum

    ''' <summary>
    ''' Each trust level has a folder of plug-in assemblies (*.dll), a relative one taken from the program's folder.
    ''' Both levels run with the program's own rights.
    ''' </summary>
    Public NotInheritable Class PluginManager
        Public Shared Property FullTrustPath As String
        Public Shared Property SemiTrustPath As String

        ''' <summary>
        ''' The types in the level's assemblies that are not abstract, derive from or implement baseType, and meet criteria.
        ''' </summary>
        Public Shared Function LoadPluginTypes(ByVal level As PluginTrustLevel, ByVal criteria As PluginCriteria, ByVal baseType As Type) As Type()
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(level = PluginTrustLevel.FullTrust, FullTrustPath, SemiTrustPath))
            Return (From file In Directory.GetFiles(folder, "*.dll")
                    From t In Assembly.LoadFrom(file).GetExportedTypes()
                    Where baseType.IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing
                    Select t).ToArray()
        End Function

        Public Shared Function CreateInstance(ByVal type As Type) As Object
            Return Activator.CreateInstance(type)
        End Function
    End Class

End Namespace
