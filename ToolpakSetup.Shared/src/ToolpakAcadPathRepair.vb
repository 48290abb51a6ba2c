' Rewrites the per-user AutoCAD support-path (ACAD) and trusted-path (TRUSTEDPATHS) registry
' values of each detected R25/R26 profile so they point at the current install. It also manages a
' Start Menu shortcut that launches the setup executable to run that repair. RepairAutoCADPaths
' first strips entries under legacy roots and under the parent of the install base. AddSearchPaths
' then adds one fresh entry per profile and reads both values back to verify them. All list
' handling goes through ParsePathList, NormalizePathForCompare and IsStalePathEntry, so rewritten
' values come back trimmed, lowercased and de-duplicated. Registry helpers log errors instead of
' throwing, while a silent repair that fails writing or verification raises an exception.
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Module ToolpakAcadPathRepair

    ''' <summary>
    ''' Repairs AutoCAD support and trusted paths from legacy installs to the Velopack install root.
    ''' </summary>
    ''' <param name="context">Product-specific values.</param>
    ''' <param name="installBasePath">Target install base path (Velopack install root).</param>
    ''' <param name="isSilent">Whether to suppress the message box.</param>
    Public Sub RepairAutoCADPaths(context As ToolpakSetupContext, installBasePath As String, isSilent As Boolean)
        ' Both argument checks run before any registry change, so bad arguments leave every
        ' profile untouched.
        If context Is Nothing Then
            Throw New ArgumentNullException(NameOf(context))
        End If

        If String.IsNullOrWhiteSpace(installBasePath) Then
            Throw New ArgumentException("Install base path is required.", NameOf(installBasePath))
        End If

        'Remove old paths from legacy install locations.
        For Each legacyInstallRoot As String In context.LegacyInstallRoots
            If Not String.IsNullOrWhiteSpace(legacyInstallRoot) Then
                RemoveSearchPaths(context, legacyInstallRoot)
            End If
        Next

        'Remove stale paths under the current Velopack install root.
        RemoveVelopackStalePaths(context, installBasePath)

        'Add fresh paths into the registry.
        AddSearchPaths(context, installBasePath, installBasePath, isSilent)
    End Sub

    ''' <summary>
    ''' Adds the Start Menu shortcut used to repair AutoCAD support and trusted paths.
    ''' </summary>
    ''' <param name="context">Product-specific values.</param>
    ''' <param name="installBasePath">Current install base path.</param>
    Public Sub EnsureFixPathsShortcut(context As ToolpakSetupContext, installBasePath As String)
        Try
            ' Nothing is created unless the setup executable exists in the install base, so the
            ' shortcut never points at a missing file.
            Dim setupExePath = IO.Path.Combine(installBasePath, context.SetupExeFileName)
            If Not IO.File.Exists(setupExePath) Then
                ToolpakFileLogger.LogRepair($"Shortcut not created. Missing EXE: {setupExePath}")
                Return
            End If

            ' Programs is the current user's Start Menu Programs folder, so the shortcut is
            ' per-user.
            Dim startMenuFolder = Environment.GetFolderPath(Environment.SpecialFolder.Programs)
            Dim shortcutPath = IO.Path.Combine(startMenuFolder, context.FixPathsShortcutName)
            ' WScript.Shell is a COM object created by late binding, so its members are resolved
            ' at run time.
            Dim shellType = CreateObject("WScript.Shell")
            Dim shell = shellType.CreateShortcut(shortcutPath)
            shell.TargetPath = setupExePath
            shell.WorkingDirectory = installBasePath
            shell.Description = $"Repair {context.ProductDisplayName} AutoCAD support and trusted paths"
            ' The ",0" suffix selects the first icon resource in the executable.
            shell.IconLocation = $"{setupExePath},0"
            shell.Save()
        Catch ex As Exception
            ToolpakFileLogger.LogRepair($"Failed to create Start Menu shortcut: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the Start Menu shortcut used to repair AutoCAD support and trusted paths.
    ''' </summary>
    ''' <param name="context">Product-specific values.</param>
    Public Sub RemoveFixPathsShortcut(context As ToolpakSetupContext)
        Try
            Dim startMenuFolder = Environment.GetFolderPath(Environment.SpecialFolder.Programs)
            Dim shortcutPath = IO.Path.Combine(startMenuFolder, context.FixPathsShortcutName)
            ' A missing shortcut is not an error; only delete failures reach the log.
            If IO.File.Exists(shortcutPath) Then
                IO.File.Delete(shortcutPath)
            End If
        Catch ex As Exception
            ToolpakFileLogger.LogRepair($"Failed to remove Start Menu shortcut: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Removes paths from the registry ( uninstalling ).
    ''' </summary>
    ''' <param name="context">Product-specific values.</param>
    ''' <param name="removeRoot">Root folder to match for stale path removal.</param>
    Public Sub RemoveSearchPaths(context As ToolpakSetupContext, removeRoot As String)
        ' Profiles are detected again on every call, so each removal pass sees the registry as it
        ' is now.
        Dim acadProfiles As ArrayList = DetectAcadProfiles()
        ' Normalizing once gives the lambdas a lowercased root without a trailing backslash; for
        ' example, "C:\Old\Tool\" becomes "c:\old\tool".
        Dim normalizedRoot = NormalizePathForCompare(removeRoot)

        For Each acadProfile As String In acadProfiles
            Dim agKey As String = $"{acadProfile}\General"
            Dim featureKey As String = $"{acadProfile}\Variables"

            ' Only profiles whose General key exists for this user are touched; an absent
            ' Variables key reads as "" and gives an empty list.
            If RegistryExists(Microsoft.Win32.RegistryHive.CurrentUser, agKey) Then
                Dim currentTp As String = RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, featureKey, "TRUSTEDPATHS")
                Dim pathList As List(Of String) = ParsePathList(currentTp, True)

                ' A value is written only when something in it is stale, so values without stale
                ' entries stay exactly as stored, without the lowercasing that ParsePathList
                ' applies.
                If pathList.Any(Function(path) IsStalePathEntry(context, path, normalizedRoot)) Then
                    pathList.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedRoot))
                    ' TRUSTEDPATHS is joined without a trailing semicolon, and each entry keeps
                    ' the trailing backslash that ParsePathList added.
                    RegistryWrite(Microsoft.Win32.RegistryHive.CurrentUser, featureKey, "TRUSTEDPATHS", String.Join(";", pathList.ToArray))
                End If

                Dim currentSp As String = RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, agKey, "ACAD")
                Dim pathList2 As List(Of String) = ParsePathList(currentSp, False)

                If pathList2.Any(Function(path) IsStalePathEntry(context, path, normalizedRoot)) Then
                    pathList2.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedRoot))
                    ' ACAD is written with a trailing semicolon, the same form AddSearchPaths
                    ' uses; for example, ["c:\a","c:\b"] becomes "c:\a;c:\b;".
                    RegistryWrite(Microsoft.Win32.RegistryHive.CurrentUser, agKey, "ACAD", String.Join(";", pathList2.ToArray) + ";")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Targets the parent of the install base, so entries under any sibling folder of the current
    ''' install are removed too; for "C:\Apps\Tool\current" the root is "C:\Apps\Tool". A root-level
    ''' base has no parent and is skipped, and any exception is swallowed so the add step still
    ''' runs.
    ''' </summary>
    Private Sub RemoveVelopackStalePaths(context As ToolpakSetupContext, installBasePath As String)
        Try
            Dim appRoot = IO.Directory.GetParent(installBasePath)
            If appRoot Is Nothing Then
                Return
            End If
            RemoveSearchPaths(context, appRoot.FullName)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Helper method containing the search path add functionality.
    ''' </summary>
    ''' <param name="context">Product-specific values.</param>
    ''' <param name="oldPath">The old path to copy settings from.</param>
    ''' <param name="newPath">The new path to set settings with.</param>
    ''' <param name="isSilent">Whether to supress the message box.</param>
    Private Sub AddSearchPaths(context As ToolpakSetupContext, oldPath As String, newPath As String, isSilent As Boolean)
        Dim acadProfiles As ArrayList = DetectAcadProfiles()
        Dim normalizedOldPath = NormalizePathForCompare(oldPath)
        ' registryDeleteFailures collects the locations whose write failed, and validationFailures
        ' collects the profiles whose read-back did not match. Both are reported together after
        ' every profile has been processed, so one failure does not stop the others.
        Dim registryDeleteFailures As New List(Of String)()
        Dim validationFailures As New List(Of String)()

        For Each acadProfile In acadProfiles
            'The general location
            Dim agKey As String = $"{acadProfile}\General"

            'The features location
            Dim featureKey As String = $"{acadProfile}\Variables"

            If RegistryExists(Microsoft.Win32.RegistryHive.CurrentUser, agKey) Then
                ' Each release gets its own subfolder of newPath: an R26 profile maps to
                ' "<newPath>\R26" and an R25 profile to "<newPath>\R25". Any other profile yields
                ' "" and is skipped.
                Dim targetInstallDir = GetTargetInstallDirForProfile(CStr(acadProfile), newPath)
                If String.IsNullOrWhiteSpace(targetInstallDir) Then
                    Continue For
                End If

                Dim normalizedTargetInstallDir = NormalizePathForCompare(targetInstallDir)

                'Trusted Paths location
                Dim tpLocation As String = featureKey

                'Path location
                Dim spLocation As String = agKey

                'Get the current trusted paths value.
                Dim currentTp As String = RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, tpLocation, "TRUSTEDPATHS")
                ' Trusted entries carry a trailing backslash and support entries do not; for
                ' example, the target "c:\apps\tool\current\r26" is trusted as
                ' "c:\apps\tool\current\r26\".
                Dim targetTrustedPath = EnsureTrailingSlash(normalizedTargetInstallDir)
                Dim trustedPathList As List(Of String) = ParsePathList(currentTp, True)
                ' Both removals run before the add, so an existing entry for the target, or one
                ' under it, cannot remain beside the new one. DistinctPaths then drops any
                ' remaining case-insensitive duplicates and keeps first-occurrence order.
                trustedPathList.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedOldPath))
                trustedPathList.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedTargetInstallDir))
                trustedPathList.Add(targetTrustedPath)
                trustedPathList = DistinctPaths(trustedPathList)

                ' The whole list is rewritten, so entries from other sources are kept but are
                ' stored lowercased, trimmed and without blanks.
                If Not RegistryWrite(Microsoft.Win32.RegistryHive.CurrentUser, tpLocation, "TRUSTEDPATHS", String.Join(";", trustedPathList.ToArray)) Then
                    registryDeleteFailures.Add($"{tpLocation}\TRUSTEDPATHS")
                End If

                'Get the current support paths value.
                Dim currentSp As String = RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, spLocation, "ACAD")

                'ACAD value MUST be in a semicolon separated list with a trailing semicolon
                Dim sp As List(Of String) = ParsePathList(currentSp, False)
                sp.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedOldPath))
                sp.RemoveAll(Function(path) IsStalePathEntry(context, path, normalizedTargetInstallDir))
                ' The new support entry goes last, after all retained entries.
                sp.Add(normalizedTargetInstallDir)
                sp = DistinctPaths(sp)

                ' A failure is recorded and processing continues; the verification below re-reads
                ' whatever actually got stored.
                If Not RegistryWrite(Microsoft.Win32.RegistryHive.CurrentUser, spLocation, "ACAD", String.Join(";", sp.ToArray) + ";") Then
                    registryDeleteFailures.Add($"{spLocation}\ACAD")
                End If

                ' Verification re-reads both values and requires the target to appear exactly once
                ' in each.
                If Not ValidateProfilePaths(CStr(acadProfile), normalizedTargetInstallDir, targetTrustedPath) Then
                    validationFailures.Add(CStr(acadProfile))
                End If
            End If
        Next

        ' Silent runs throw, so the caller sees the failure, while interactive runs only warn and
        ' then return normally after the message box. The summary is logged in both cases.
        If registryDeleteFailures.Count > 0 OrElse validationFailures.Count > 0 Then
            Dim failureSummary = $"{context.ProductDisplayName} path repair failed. Write errors: {String.Join(", ", registryDeleteFailures.ToArray())}. Verification errors: {String.Join(", ", validationFailures.ToArray())}. See VelopackLog.txt."
            ToolpakFileLogger.LogRepair(failureSummary)
            If isSilent Then
                Throw New Exception(failureSummary)
            Else
                MessageBox.Show(failureSummary, context.ProductDisplayName & " Setup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects per-user profile key paths such as "&lt;root&gt;\Profiles\&lt;profile name&gt;"
    ''' under HKCU, but only for AutoCAD product roots that exist under HKLM. Profiles left in HKCU
    ''' without a matching HKLM product key are ignored. The result may be empty, in which case
    ''' callers change nothing.
    ''' </summary>
    Public Function DetectAcadProfiles() As ArrayList
        Dim AcadList = GetAcadRegistryRoots()

        Dim acadProfilesList = New ArrayList()
        For Each regRoot As String In AcadList
            If RegistryExists(Microsoft.Win32.RegistryHive.LocalMachine, regRoot) Then
                Dim profilekey As String = regRoot & "\Profiles"
                If RegistryExists(Microsoft.Win32.RegistryHive.CurrentUser, profilekey) Then
                    For Each subkey As String In RegistrySubKeys(Microsoft.Win32.RegistryHive.CurrentUser, profilekey)
                        Dim currentProfile As String = $"{profilekey}\{subkey}"
                        ' Keeps only profiles whose path names an R25 or R26 release, the same
                        ' test GetTargetInstallDirForProfile uses, so every returned profile maps
                        ' to a target folder.
                        If currentProfile.Contains("R25.") OrElse currentProfile.Contains("\R25\") OrElse currentProfile.Contains("R26.") OrElse currentProfile.Contains("\R26\") Then
                            acadProfilesList.Add(currentProfile)
                        End If
                    Next subkey
                End If
            End If

        Next
        Return acadProfilesList
    End Function

    ''' <summary>
    ''' For each release, the fixed product keys come first, followed by any other ACAD- keys found
    ''' installed for that release. This order sets the order in which profiles are processed, and
    ''' roots with no HKLM key are skipped later.
    ''' </summary>
    Private Function GetAcadRegistryRoots() As ArrayList
        Dim acadList As New ArrayList From {
            "SOFTWARE\Autodesk\AutoCAD\R26.0\ACAD-A101:409",
            "SOFTWARE\Autodesk\AutoCAD\R26.0\ACAD-A104:409",
            "SOFTWARE\Autodesk\AutoCAD\R26.0\ACAD-A102:409",
            "SOFTWARE\Autodesk\AutoCAD\R26.0\ACAD-A105:409",
            "SOFTWARE\Autodesk\AutoCAD\R26.0\ACAD-A106:409"
        }
        AddInstalledAcadProductKeys(acadList, "R26.0")

        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.1\ACAD-9101:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.1\ACAD-9104:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.1\ACAD-9102:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.1\ACAD-9105:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.1\ACAD-9106:409")
        AddInstalledAcadProductKeys(acadList, "R25.1")

        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8101:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8104:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8102:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8105:409")
        acadList.Add("SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8106:409")
        AddInstalledAcadProductKeys(acadList, "R25.0")

        Return acadList
    End Function

    ''' <summary>
    ''' Adds every ACAD- product subkey found under HKLM for the release that is not already listed,
    ''' so each root is probed once. A missing release key adds nothing.
    ''' </summary>
    Private Sub AddInstalledAcadProductKeys(acadlist As ArrayList, releaseKey As String)
        Dim acadReleaseKey = $"SOFTWARE\Autodesk\AutoCAD\{releaseKey}"
        If Not RegistryExists(Microsoft.Win32.RegistryHive.LocalMachine, acadReleaseKey) Then Return

        For Each subkey As String In RegistrySubKeys(Microsoft.Win32.RegistryHive.LocalMachine, acadReleaseKey)
            If subkey.StartsWith("ACAD-", StringComparison.OrdinalIgnoreCase) Then
                Dim regRoot = $"{acadReleaseKey}\{subkey}"
                If Not acadlist.Contains(regRoot) Then acadlist.Add(regRoot)
            End If
        Next
    End Sub

    ''' <summary>
    ''' R26 is tested first, so a profile path containing both markers maps to R26.
    ''' </summary>
    Private Function GetTargetInstallDirForProfile(profile As String, basePath As String) As String
        If profile.Contains("R26.") OrElse profile.Contains("\R26\") Then
            Return IO.Path.Combine(basePath, "R26")
        End If

        If profile.Contains("R25.") OrElse profile.Contains("\R25\") Then
            Return IO.Path.Combine(basePath, "R25")
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Trims whitespace, then trailing backslashes, then lowercases, and blank input becomes "";
    ''' for example, " C:\Tools\R26\\ " gives "c:\tools\r26". Forward slashes are left unchanged.
    ''' </summary>
    Private Function NormalizePathForCompare(value As String) As String
        If String.IsNullOrWhiteSpace(value) Then Return ""
        Return value.Trim().TrimEnd("\"c).ToLowerInvariant()
    End Function

    ''' <summary>
    ''' Blank values are returned unchanged, so no bare backslash entry is ever produced.
    ''' </summary>
    Private Function EnsureTrailingSlash(value As String) As String
        If String.IsNullOrWhiteSpace(value) Then Return value
        If value.EndsWith("\") Then Return value
        Return value & "\"
    End Function

    ''' <summary>
    ''' Splits a registry value on semicolons, normalizes each item and drops blanks. For example,
    ''' "C:\A;;D:\B\;" gives ["c:\a","d:\b"], or ["c:\a\","d:\b\"] when includeTrailingSlash is set.
    ''' A blank value yields an empty list.
    ''' </summary>
    Private Function ParsePathList(raw As String, includeTrailingSlash As Boolean) As List(Of String)
        Dim result As New List(Of String)()
        If String.IsNullOrWhiteSpace(raw) Then Return result

        For Each item As String In raw.Split(";"c)
            Dim normalized = NormalizePathForCompare(item)
            If String.IsNullOrWhiteSpace(normalized) Then Continue For
            If includeTrailingSlash Then normalized = EnsureTrailingSlash(normalized)
            result.Add(normalized)
        Next

        Return result
    End Function

    ''' <summary>
    ''' Performs case-insensitive de-duplication that keeps the first occurrence and the original
    ''' order; Contains here is the LINQ overload that takes a comparer.
    ''' </summary>
    Private Function DistinctPaths(items As List(Of String)) As List(Of String)
        Dim result As New List(Of String)()
        For Each item As String In items
            If Not result.Contains(item, StringComparer.OrdinalIgnoreCase) Then
                result.Add(item)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' An entry is stale if it equals the root, lies under it, or contains any stale marker from
    ''' the context. The separator is appended before StartsWith, so root "c:\tool" matches
    ''' "c:\tool\r26" but not "c:\tools". Both sides are normalized again, so callers may pass raw
    ''' paths.
    ''' </summary>
    Private Function IsStalePathEntry(context As ToolpakSetupContext, candidate As String, rootToRemove As String) As Boolean
        Dim normalizedCandidate = NormalizePathForCompare(candidate)
        Dim normalizedRoot = NormalizePathForCompare(rootToRemove)
        ' Blank candidates are never stale.
        If String.IsNullOrWhiteSpace(normalizedCandidate) Then Return False
        If Not String.IsNullOrWhiteSpace(normalizedRoot) AndAlso (normalizedCandidate.Equals(normalizedRoot, StringComparison.OrdinalIgnoreCase) OrElse normalizedCandidate.StartsWith(normalizedRoot & "\", StringComparison.OrdinalIgnoreCase) OrElse normalizedCandidate.StartsWith(normalizedRoot & "/", StringComparison.OrdinalIgnoreCase)) Then Return True

        ' The candidate is lowercased and String.Contains is an ordinal, case-sensitive test, so a
        ' marker matches only if it is written in lower case.
        If context.RegistryStaleMarkers IsNot Nothing Then
            For Each marker As String In context.RegistryStaleMarkers
                If Not String.IsNullOrWhiteSpace(marker) AndAlso normalizedCandidate.Contains(marker) Then Return True
            Next
        End If

        ' Velopack versioning: entries under package or app- folders.
        If (normalizedCandidate.Contains("\packages\") OrElse normalizedCandidate.Contains("\app-")) AndAlso context.RegistryStaleMarkers IsNot Nothing Then
            For Each marker As String In context.RegistryStaleMarkers
                If normalizedCandidate.Contains(marker) Then Return True
            Next
        End If

        Return False
    End Function

    ''' <summary>
    ''' Reads both values back after writing and requires the target to occur exactly once in each,
    ''' so both zero matches and duplicates fail. Each failure is logged with the profile name and
    ''' reported as False.
    ''' </summary>
    Private Function ValidateProfilePaths(profile As String, targetInstallDir As String, targetTrusted As String) As Boolean
        Dim trustedKey As String = $"{profile}\Variables"
        Dim accessKey As String = $"{profile}\General"

        Dim trustedPaths = ParsePathList(RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, trustedKey, "TRUSTEDPATHS"), True)
        ' targetTrusted already carries the trailing backslash that ParsePathList adds to each
        ' trusted entry, so the comparison is like for like.
        Dim trustedMatch = trustedPaths.Where(Function(path) path.Equals(targetTrusted, StringComparison.OrdinalIgnoreCase)).Count()
        If trustedMatch <> 1 Then
            ToolpakFileLogger.LogRepair($"Validation failed (TRUSTEDPATHS): {profile}")
            Return False
        End If

        Dim normalizedTargetInstallDir = NormalizePathForCompare(targetInstallDir)
        Dim searchPaths = ParsePathList(RegistryRead(Microsoft.Win32.RegistryHive.CurrentUser, accessKey, "ACAD"), False)
        Dim supportMatch = searchPaths.Where(Function(path) path.Equals(normalizedTargetInstallDir, StringComparison.OrdinalIgnoreCase)).Count()
        If supportMatch <> 1 Then
            ToolpakFileLogger.LogRepair($"Validation failed (ACAD): {profile}")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes a value into the parent > sub key entry in the registry.
    '''
    ''' Example:
    ''' CURRENT_USER Subakey ValueName ValueData
    '''
    ''' This method will create the subkey if it does not exist, otherwise it overwrites.
    ''' </summary>
    ''' <param name="parent">The registry root to check from.</param>
    ''' <param name="subKeyName">The registry sub key path.</param>
    ''' <param name="valueName">The value name.</param>
    ''' <param name="value">The value to write (overwrites).</param>
    ''' <returns>True if success, false otherwise.</returns>
    Private Function RegistryWrite(parent As Microsoft.Win32.RegistryHive, subKeyName As String, valueName As String, value As String, Optional valueKind As RegistryValueKind = RegistryValueKind.String) As Boolean
        ' Opens the key writable and creates it if absent. Any exception, including access denial,
        ' is logged with the key path and reported as False rather than thrown.
        Try
            ' Every helper here uses the 64-bit view, so a 32-bit process reads and writes the
            ' same keys as a 64-bit one.
            Dim regKey = Microsoft.Win32.RegistryKey.OpenBaseKey(parent, Microsoft.Win32.RegistryView.Registry64)
            Dim sk = regKey.OpenSubKey(subKeyName, True)
            If sk Is Nothing Then sk = regKey.CreateSubKey(subKeyName)
            If sk IsNot Nothing Then
                sk.SetValue(valueName, value, valueKind)
                sk.Close()
            End If
        Catch ex As Exception
            ToolpakFileLogger.LogRepair(ex.ToString & " - " & subKeyName)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Reads the value from the parent > sub key > name entry in the registry.
    '''
    ''' Example:
    ''' CURRENT_USER Subkey ValueName
    ''' </summary>
    ''' <param name="parent">The registry root to check from.</param>
    ''' <param name="subKeyName">The registry sub key path.</param>
    ''' <param name="valueName">The value name.</param>
    ''' <returns>Empty if no value found, otherwise the existing value.</returns>
    Private Function RegistryRead(parent As Microsoft.Win32.RegistryHive, subKeyName As String, valueName As String) As String
        ' A missing key, a missing value and a read error all yield "", so callers treat each of
        ' them as an empty path list.
        Dim value As String = ""

        Try
            Dim regKey = Microsoft.Win32.RegistryKey.OpenBaseKey(parent, Microsoft.Win32.RegistryView.Registry64)
            Dim sk = regKey.OpenSubKey(subKeyName, False)
            If sk IsNot Nothing Then
                ' GetValue returns the supplied default "" when the value is absent, so ToString
                ' never sees Nothing.
                value = sk.GetValue(valueName, "").ToString
                sk.Close()
            End If
        Catch ex As Exception
            ToolpakFileLogger.LogRepair(ex.ToString)
        End Try

        Return value
    End Function

    ''' <summary>
    ''' Checks to see if a sub key like "SOFTWARE\Autodesk\AutoCAD\R24.0" exists.
    ''' </summary>
    ''' <param name="parent">The registry root to check from.</param>
    ''' <param name="subKeyName">The registry sub key path.</param>
    ''' <returns>True if found, false otherwise.</returns>
    Private Function RegistryExists(parent As Microsoft.Win32.RegistryHive, subKeyName As String) As Boolean
        ' Exceptions such as access denial count as the key not existing.
        Try
            Using regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenBaseKey(parent, Microsoft.Win32.RegistryView.Registry64).OpenSubKey(subKeyName, False)
                ' Returning inside Using still disposes the key.
                Return regkey IsNot Nothing
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gets the sub keys of the given registry path.
    ''' </summary>
    ''' <param name="parent">The registry root to check from.</param>
    ''' <param name="subKeyName">The registry sub key path.</param>
    ''' <returns>An array of the sub key names.</returns>
    Private Function RegistrySubKeys(parent As Microsoft.Win32.RegistryHive, subKeyName As String) As String()
        ' A missing key or an error returns an empty array, so callers' loops simply do nothing.
        Try
            Using regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenBaseKey(parent, Microsoft.Win32.RegistryView.Registry64).OpenSubKey(subKeyName, False)
                If regkey IsNot Nothing Then Return regkey.GetSubKeyNames()
            End Using
        Catch ex As Exception
            ToolpakFileLogger.LogRepair(ex.ToString)
        End Try

        Return New String() {}
    End Function

End Module
