Imports Xunit

''' <summary>The tests share one started site and its bank store: they run one after another.</summary>
<CollectionDefinition("Site", DisableParallelization:=True)>
Public Class SiteCollection
End Class
