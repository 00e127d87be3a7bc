Imports System.IO

''' <summary>
''' Where Carbon Mixer keeps its files. The shipped folders (Resources, Data Library, Templates,
''' Examples) sit beside the program; the user's settings and own data library are in the user's
''' folders and are created when missing. Each path is absolute and has no trailing separator, so
''' callers join names with "\" and compare Path.GetDirectoryName(file) with these paths.
''' </summary>
Public Class FileManager

    Public Shared ReadOnly ROOT_PATH As String = Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory).TrimEnd(Path.DirectorySeparatorChar)
    Public Shared ReadOnly RESOURCES_PATH As String = Path.Combine(ROOT_PATH, "Resources")
    Public Shared ReadOnly ENERGY_SYSTEM_IMAGES_PATH As String = Path.Combine(RESOURCES_PATH, "Energy System Images")
    Public Shared ReadOnly DATA_LIBRARY_PATH As String = Path.Combine(ROOT_PATH, "Data Library")
    Public Shared ReadOnly TEMPLATES_PATH As String = Path.Combine(ROOT_PATH, "Templates")
    Public Shared ReadOnly EXAMPLES_PATH As String = Path.Combine(ROOT_PATH, "Examples")
    ''' <summary>
    ''' The template that File > New opens; as a file of TEMPLATES_PATH it is read-only.
    ''' </summary>
    Public Shared ReadOnly NEW_PROJECT_FILE As String = Path.Combine(TEMPLATES_PATH, "New Project.cmpx")

    Public Shared ReadOnly USER_SETTINGS_PATH As String = userFolder(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Carbon Mixer")
    Public Shared ReadOnly USER_DATA_LIBRARY_PATH As String = userFolder(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Carbon Mixer", "Data Library")
    Public Shared ReadOnly USER_ENERGY_SYSTEM_IMAGES_PATH As String = userFolder(USER_DATA_LIBRARY_PATH, "Energy System Images")

    Private Shared Function userFolder(ByVal ParamArray parts() As String) As String
        Return Directory.CreateDirectory(Path.Combine(parts)).FullName.TrimEnd(Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' True for a file in the shipped data library, templates or examples, where nothing may be
    ''' written. No path (Nothing or "") is not in any of them.
    ''' </summary>
    Public Shared Function isInReadOnlyDir(ByVal filePath As String) As Boolean
        If String.IsNullOrEmpty(filePath) Then Return False
        Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(filePath))
        Return folder = DATA_LIBRARY_PATH OrElse folder = TEMPLATES_PATH OrElse folder = EXAMPLES_PATH
    End Function

    ''' <summary>
    ''' A file in a read-only folder (isInReadOnlyDir) or one with the read-only attribute.
    ''' </summary>
    Public Shared Function isReadOnlyFile(ByVal filePath As String) As Boolean
        If isInReadOnlyDir(filePath) Then Return True
        Return File.Exists(filePath) AndAlso (File.GetAttributes(filePath) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly
    End Function

    Public Shared Function isReadOnlyProjectFile(ByVal filePath As String) As Boolean
        Return isReadOnlyFile(filePath)
    End Function

    Public Shared Function isReadOnlyDatabaseFile(ByVal filePath As String) As Boolean
        Return isReadOnlyFile(filePath)
    End Function
End Class
