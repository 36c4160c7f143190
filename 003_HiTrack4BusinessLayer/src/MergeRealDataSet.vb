Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Xml
''' <summary>
''' Only Fill is delegated here; other DAC operations go through the public MRDac field.
''' </summary>
Public Class MergeRealDataSet
    Inherits BaseDataSet
    'implements matching - fixed during system configuration
    'change defined number of columns to linking spec
    'match two generic rows
    'passes row to generic matcher

    'mergematcher class objects from matchingspecification xml- matching rules
    'competerule- can we find the match?
    'makedecision- how do we decide what to do with the row? no need for this object, just dac level match/nomatch
    'rule - one rule

    Public MRDac As HiTrack_4.BusinessLayer.DataAccess.DacMergeReal
    Public Sub New(ByVal ConnectionString As String)
        MRDac = New HiTrack_4.BusinessLayer.DataAccess.DacMergeReal(ConnectionString)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        MRDac.Fill(Me, Params, TableNames)
    End Sub

End Class
