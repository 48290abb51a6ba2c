/* Stands in for AutoCAD's native accore.dll, of which GALTEVAN (006) calls only acedCmd (AssignSymbol.vb, through
   DllImport "accore.dll", which Mono loads as libaccore.so). 006 passes the pointer it got from the stand-in's
   ResultBuffer.UnmanagedObject: a block whose first word is the managed function that runs the command (AcadStub,
   Database.vb). acedCmd calls it with the block and returns what it returns. */
typedef int (*run_fn)(void *block);

int acedCmd(void *resbuf)
{
    return resbuf ? (*(run_fn *)resbuf)(resbuf) : -1;
}
