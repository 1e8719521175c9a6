''' <summary>
''' Tests that create forms, or point the settings folder through bin/ccAzure.dat, run one at a time
''' and never beside another class's (Mono crashes in fontconfig when forms are made on two threads at
''' once).
''' </summary>
<CollectionDefinition("Forms", DisableParallelization:=True)>
Public Class FormsCollection
End Class
