Imports CarbonMixer.Extensibility
Imports Wintellect.Extensibility
Imports System.IO
Imports System.Collections.ObjectModel

''' <summary>
''' Shared list that every plug-in load appends to with no duplicate check, so calling LoadPlugins
''' twice holds two instances of each plug-in.
''' </summary>
Module Plugins
    Public PluginsCollection As Collection(Of PluginAPI) = New Collection(Of PluginAPI)
End Module
Namespace My
    Partial Class MyApplication

        ''' <summary>
        ''' Directories and trust paths must be set before LoadPlugins asks PluginManager for
        ''' plug-in types.
        ''' </summary>
        Public Sub Me_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) _
        Handles Me.Startup
            InitPluginDirectories()
            LoadPlugins()
        End Sub

        ''' <summary>
        ''' Raised in the running instance when the tool is launched again; it only shows a message
        ''' and does not act on the new launch.
        ''' </summary>
        Sub Me_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("Only one CarbonMixer (tm) instance is allowed.")
        End Sub

        Public Sub Me_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("Carbon Mixer has encountered an error and must close." & vbCrLf & vbCrLf & "Error message: " & e.Exception.Message)
        End Sub
        ''' <summary>
        ''' Initialize plug-in system directories
        ''' </summary>
        Public Shared Sub InitPluginDirectories()
            Dim fullTrustDir As String = "Plugins\Fulltrust", _
                 semiTrustDir As String = "Plugins\Semitrust"
            ' The folders are created beside the executing assembly, whatever the current
            ' directory is.
            Dim exeDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

            ' Create directories if they don't exist
            Directory.CreateDirectory(String.Format("{0}\{1}", exeDir, fullTrustDir))
            Directory.CreateDirectory(String.Format("{0}\{1}", exeDir, semiTrustDir))

            ' Set paths to plug-in directories
            PluginManager.FullTrustPath = fullTrustDir
            ' A PolicyException here is swallowed so startup continues with the full-trust path
            ' already set. Any other exception propagates.
            Try
                PluginManager.SemiTrustPath = semiTrustDir
            Catch ex As System.Security.Policy.PolicyException
                '(NOTE: This exception (as opposed to the SecurityException) indicates that the *server*
                '= trust level is also set to Semi)
            End Try
        End Sub
        ''' <summary>
        ''' Discover plug-ins and create instances of them
        ''' </summary>
        Public Sub LoadPlugins()
            LoadPluginsHelper(PluginTrustLevel.FullTrust)

            ' Full-trust plug-ins load first and outside the Try, so a failure there stops
            ' startup. A SecurityException during the semi-trust load is ignored, and the
            ' full-trust plug-ins stay loaded.
            Try
                LoadPluginsHelper(PluginTrustLevel.SemiTrust)
            Catch ex As System.Security.SecurityException
            End Try
        End Sub
        ''' <summary>
        ''' Discover plug-ins of a particular trust level and create instances of them
        ''' </summary>
        ''' <param name="level">Trust level</param>
        Private Sub LoadPluginsHelper(ByVal level As PluginTrustLevel)
            Dim pluginTypes As Type() = PluginManager.LoadPluginTypes(level, PluginCriteria.DefaultConstructor, GetType(CarbonMixer.Extensibility.PluginAPI))
            Dim pluginType As Type
            For Each pluginType In pluginTypes
                If pluginType.IsAbstract Then Continue For ' Abstract classes don't need an instance

                ' Create an instance of the plug-in
                Dim o As Object = PluginManager.CreateInstance(pluginType)
                ' Throws InvalidCastException if the created instance is not a PluginAPI.
                Dim PluginInstance As PluginAPI = CType(o, PluginAPI)

                ' Add it to the collection
                PluginsCollection.Add(PluginInstance)
                Continue For
            Next
        End Sub

    End Class
End Namespace
