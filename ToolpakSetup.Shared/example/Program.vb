Module Program
    ' Velopack starts this EXE for its hooks (--veloapp-install/-uninstall ...); "--silent" repairs without the dialog.
    ' Run never returns: it ends the process with 0 (1 on a shown error).
    <STAThread>
    Sub Main(args As String())
        ToolpakSetupRunner.Run(ToolpakSetupContext.CreateZalvovex(), args.Contains("--silent"))
    End Sub
End Module
