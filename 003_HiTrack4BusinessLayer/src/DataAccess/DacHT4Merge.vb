' Declares the ADO.NET objects held by DacHT4Merge, a DataAccessor: one SqlConnection, a long run
' of SqlDataAdapter fields, each mostly followed by SqlCommand fields named for select, insert,
' update and delete, and a few commands that stand alone. No field has an initializer, so each
' stays Nothing until a member of the class assigns it, and any use before then raises a
' NullReferenceException. Under SqlDataAdapter's own rules, Fill runs the adapter's SelectCommand.
' Update sends Added rows to InsertCommand, Modified rows to UpdateCommand and Deleted rows to
' DeleteCommand. The commands in a group therefore only act through their adapter once they are
' assigned to those properties. Two commands are Friend and all other fields are Private.
Imports System.Data.SqlClient

Namespace DataAccess

Partial Public Class DacHT4Merge
    Inherits DataAccessor

    ''' <summary>
    ''' The only connection field in the class. A command runs only against the connection set in
    ''' its own Connection property. When a SqlTransaction is used, every command enlisted in it
    ''' must carry both this same connection and that transaction, or executing it throws an
    ''' InvalidOperationException.
    ''' </summary>
    Private SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' This group's four commands use a cmdCand prefix rather than the numbered SqlXxxCommandN
    ''' names used below. The group is recognised by that prefix and by declaration order, not by a
    ''' number.
    ''' </summary>
    Private daMergeCandidate As System.Data.SqlClient.SqlDataAdapter
    Private cmdCandSelect As System.Data.SqlClient.SqlCommand
    Private cmdCandInsert As System.Data.SqlClient.SqlCommand
    Private cmdCandUpdate As System.Data.SqlClient.SqlCommand
    Private cmdCandDelete As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The numbered pattern starts here: an adapter, then SqlSelectCommandN, then
    ''' SqlInsertCommandM, SqlUpdateCommandM and SqlDeleteCommandM. In every numbered group through
    ''' daTransfer, the select number runs four ahead of the other three. Here it is 5 against 1,
    ''' and at daTransfer 32 against 28. The number alone therefore does not tie a select command to
    ''' its insert, update and delete partners; pairing by number would put one group's query on
    ''' another group's adapter.
    ''' </summary>
    Private daAddress As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand5 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Private daAlias As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand6 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Private daAmplification As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand7 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand3 As System.Data.SqlClient.SqlCommand
    Private daAudiograms As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand9 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand5 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand5 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand5 As System.Data.SqlClient.SqlCommand
    Private daBaby As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand10 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand6 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand6 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand6 As System.Data.SqlClient.SqlCommand
    Private daContactRole As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand11 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand7 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand7 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand7 As System.Data.SqlClient.SqlCommand
    Private daEmail As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand12 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand8 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand8 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand8 As System.Data.SqlClient.SqlCommand
    Private daEvent As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand13 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand9 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand9 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand9 As System.Data.SqlClient.SqlCommand
    Private daFacility As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand14 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand10 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand10 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand10 As System.Data.SqlClient.SqlCommand
    Private daFreqMeas As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand15 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand11 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand11 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand11 As System.Data.SqlClient.SqlCommand
    Private daHearingDisp As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand16 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand12 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Private daInsurance As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand17 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand13 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand13 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand13 As System.Data.SqlClient.SqlCommand
    Private daLetterCopy As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand18 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand14 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand14 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand14 As System.Data.SqlClient.SqlCommand
    Private daParty As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand19 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand15 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand15 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand15 As System.Data.SqlClient.SqlCommand
    Private daMedID As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand20 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand16 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand16 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand16 As System.Data.SqlClient.SqlCommand
    Private daEthnicity As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand21 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand17 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand17 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand17 As System.Data.SqlClient.SqlCommand
    Private daPersonRace As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand22 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand18 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand18 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand18 As System.Data.SqlClient.SqlCommand
    Private daReadsLang As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand23 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand19 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand19 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand19 As System.Data.SqlClient.SqlCommand
    Private daPerson As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand24 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand20 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand20 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand20 As System.Data.SqlClient.SqlCommand
    Private daPhone As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand21 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand21 As System.Data.SqlClient.SqlCommand
    Private daProperty As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand26 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand22 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand22 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand22 As System.Data.SqlClient.SqlCommand
    Private daRecAction As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand27 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand23 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand23 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand23 As System.Data.SqlClient.SqlCommand
    Private daRiskResult As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand28 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand24 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand24 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand24 As System.Data.SqlClient.SqlCommand
    Private daRisks As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand29 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand25 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand25 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand25 As System.Data.SqlClient.SqlCommand
    Private dastateHistory As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand30 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand26 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand26 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand26 As System.Data.SqlClient.SqlCommand
    Private daTests As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand31 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand27 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand27 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand27 As System.Data.SqlClient.SqlCommand
    Private daTransfer As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand32 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand28 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand28 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand28 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Stands outside any adapter group, so no Fill or Update call reaches it. It runs only through
    ''' its own execute methods, such as ExecuteScalar, ExecuteNonQuery or ExecuteReader, on the
    ''' connection set for it.
    ''' </summary>
    Private cmdGetNextGuid As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' A second numbered series begins here and covers six adapters, with the count restarted at 1
    ''' and a ct suffix. SqlSelectCommand5ct and SqlSelectCommand5 are therefore separate fields in
    ''' separate groups. Dropping or mixing up the suffix when editing would attach a command to the
    ''' wrong adapter.
    ''' </summary>
    Private daContactType As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand1ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand1ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand1ct As System.Data.SqlClient.SqlCommand
    Private daInsuranceType As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand2ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand2ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand2ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand2ct As System.Data.SqlClient.SqlCommand
    Private daNurseryType As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand3ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand3ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand3ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand3ct As System.Data.SqlClient.SqlCommand
    Private daObjPropName As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand4ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand4ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand4ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand4ct As System.Data.SqlClient.SqlCommand
    Private daRaces As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand5ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand5ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand5ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand5ct As System.Data.SqlClient.SqlCommand
    Private daLanguage As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand6ct As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand6ct As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand6ct As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand6ct As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This group's commands end in SysPerson instead of a number, so declaration order is what
    ''' places them with daSystemPerson.
    ''' </summary>
    Private daSystemPerson As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectSysPerson As System.Data.SqlClient.SqlCommand
    Private SqlInsertSysPerson As System.Data.SqlClient.SqlCommand
    Private SqlUpdateSysPerson As System.Data.SqlClient.SqlCommand
    Private SqlDeleteSysPerson As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This group also follows the four-command pattern, but the insert-position command is named
    ''' cmdCreateTSHR rather than using the word Insert.
    ''' </summary>
    Private daTSHR As System.Data.SqlClient.SqlDataAdapter
    Private cmdSelectTSHR As System.Data.SqlClient.SqlCommand
    Private cmdCreateTSHR As System.Data.SqlClient.SqlCommand
    Private cmdUpdateTSHR As System.Data.SqlClient.SqlCommand
    Private cmdDeleteTSHR As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Declared Friend, unlike the Private fields around it. Any code in the same assembly can read
    ''' or replace it, so renaming it, changing its type or narrowing its access can break callers
    ''' outside DacHT4Merge.
    ''' </summary>
    Friend cmdMSCascade As SqlClient.SqlCommand
    ''' <summary>
    ''' Also Friend, with the same assembly-wide reach as cmdMSCascade. Like that command it has no
    ''' adapter, so it runs only through its own execute methods.
    ''' </summary>
    Friend cmdCheckMergeDependency As SqlClient.SqlCommand
    ''' <summary>
    ''' Another four-command group. Its third command is named cmdMCRModify rather than using the
    ''' word Update.
    ''' </summary>
    Private daMCR As SqlClient.SqlDataAdapter
    Private cmdMCRSelect As SqlClient.SqlCommand
    Private cmdMCRInsert As SqlClient.SqlCommand
    Private cmdMCRModify As SqlClient.SqlCommand
    Private cmdMCRDelete As SqlClient.SqlCommand
    ''' <summary>
    ''' A four-command group with a cmdCL prefix, declared in the usual order of select, insert,
    ''' update and delete.
    ''' </summary>
    Private daChangeLog As SqlClient.SqlDataAdapter
    Private cmdCLSelect As SqlClient.SqlCommand
    Private cmdCLInsert As SqlClient.SqlCommand
    Private cmdCLUpdate As SqlClient.SqlCommand
    Private cmdCLDelete As SqlClient.SqlCommand
    ''' <summary>
    ''' Only a select and a delete command are declared for this adapter. If these are its only
    ''' commands, Fill and the removal of Deleted rows can work. But Update throws an
    ''' InvalidOperationException as soon as it meets an Added or Modified row, because the matching
    ''' InsertCommand or UpdateCommand is missing.
    ''' </summary>
    Private daPK2F As SqlClient.SqlDataAdapter
    Private cmdPK2FSelect As SqlClient.SqlCommand
    Private cmdPK2FDelete As SqlClient.SqlCommand
    ''' <summary>
    ''' The last group declares three commands, cmdEnrSelect, cmdEnrInsert and cmdEnrMod, and no
    ''' delete command. If the adapter has no DeleteCommand, Update throws an
    ''' InvalidOperationException on the first Deleted row it reaches. Rows it already sent before
    ''' that point stay written unless the call runs inside a transaction that is rolled back.
    ''' </summary>
    Private daEnroll As SqlClient.SqlDataAdapter
    Private cmdEnrSelect As SqlClient.SqlCommand
    Private cmdEnrInsert As SqlClient.SqlCommand
    Private cmdEnrMod As SqlClient.SqlCommand
End Class

End Namespace
