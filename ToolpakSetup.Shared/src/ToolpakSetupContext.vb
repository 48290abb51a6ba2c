''' <summary>
''' Holds all brand- and product-specific parameters for a Toolpak setup instance.
''' Create one instance at the entry point and pass it into the shared runner.
''' </summary>
Public Class ToolpakSetupContext

    ''' <summary>Human-readable product name shown in forms and dialogs.</summary>
    Public Property ProductDisplayName As String

    ''' <summary>Setup executable file name, e.g. "Zalvovex Toolpak Setup.exe".</summary>
    Public Property SetupExeFileName As String

    ''' <summary>File name of the Fix-Paths desktop shortcut, e.g. "Fix Zalvovex Toolpak Paths.lnk".</summary>
    Public Property FixPathsShortcutName As String

    ''' <summary>Velopack app ID, e.g. "ZalvovexToolpak".</summary>
    Public Property VelopackAppId As String

    ''' <summary>SoftwareCompilerId of the product, e.g. 406.</summary>
    Public Property SoftwareCompilerId As Integer

    ''' <summary>Known legacy installation root paths whose AutoCAD search-path entries are removed on uninstall.</summary>
    Public Property LegacyInstallRoots As String()

    ''' <summary>
    ''' Lowercase substrings that mark stale AutoCAD search-path entries,
    ''' e.g. {"\zalvovex toolpak", "\zalvovextoolpak"}.
    ''' </summary>
    Public Property RegistryStaleMarkers As String()

    ''' <summary>Creates a context pre-populated with Zalvovex Toolpak values.</summary>
    Public Shared Function CreateZalvovex() As ToolpakSetupContext
        ' LegacyInstallRoots must not be Nothing, because OnUninstall loops over it with For
        ' Each. An empty array is allowed and simply skips legacy cleanup.
        ' RegistryStaleMarkers keep the documented form: lowercase, with a leading backslash.
        Return New ToolpakSetupContext With {
            .ProductDisplayName = "Zalvovex Toolpak",
            .SetupExeFileName = "Zalvovex Toolpak Setup.exe",
            .FixPathsShortcutName = "Fix Zalvovex Toolpak Paths.lnk",
            .VelopackAppId = "ZalvovexToolpak",
            .SoftwareCompilerId = 406,
            .LegacyInstallRoots = {"C:\Program Files (x86)\LanleVel\Zalvovex Toolpak"},
            .RegistryStaleMarkers = {"\zalvovex toolpak", "\zalvovextoolpak"}
        }
    End Function

    ''' <summary>Creates a context pre-populated with Selrilia Toolpak values.</summary>
    Public Shared Function CreateSelrilia() As ToolpakSetupContext
        ' This mirrors CreateZalvovex field for field, with only the brand strings and
        ' SoftwareCompilerId differing. A new brand should follow the same shape and fill
        ' every property, since the runner reads them without null checks.
        Return New ToolpakSetupContext With {
            .ProductDisplayName = "Selrilia Toolpak",
            .SetupExeFileName = "Selrilia Toolpak Setup.exe",
            .FixPathsShortcutName = "Fix Selrilia Toolpak Paths.lnk",
            .VelopackAppId = "SelriliaToolpak",
            .SoftwareCompilerId = 425,
            .LegacyInstallRoots = {"C:\Program Files (x86)\LanleVel\Selrilia Toolpak"},
            .RegistryStaleMarkers = {"\selrilia toolpak", "\selriliatoolpak"}
        }
    End Function

End Class
