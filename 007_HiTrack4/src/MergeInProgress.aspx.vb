' Serves as a polling wait page for decrypt, import and merge jobs that were started elsewhere.
' Each job is known to this page only by an IAsyncResult and a worker object kept in session under
' fixed keys. On each load, under a lock on the session, it checks whether each job has completed.
' For a completed job it calls the matching End method, writes the results to session for
' MergeData.aspx and removes the start key. It redirects to MergeData.aspx once a job has finished
' or when no job is running; otherwise it stays showing the wait text, or a shortened error and a
' Go Back button.
Option Explicit On

Imports HiTrack_4.Common

Public Class MergeInProgress
  Inherits System.Web.UI.Page
#Region " Web Form Designer Generated Code "

  'This call is required by the Web Form Designer.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

  End Sub

  Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
    'CODEGEN: This method call is required by the Web Form Designer
    'Do not modify it using the code editor.
    InitializeComponent()
  End Sub

#End Region

  'Background calls for actual processing; these remain around to tell us when threads are done
  Protected mMergeResult As IAsyncResult
  ''' <summary>
  ''' These hold the handles and workers read from session for the current request only; session is
  ''' what carries them between requests.
  ''' </summary>
  Protected mImportResult As IAsyncResult
  Protected mMerger As WSMerger
  Protected mImporter As WSImporter

  Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim sessionContext As HiTrack_4.SessionContext = CType(Session("sessionContext"), SessionContext)
    ' Redirect with True ends the response, so nothing below runs for a missing or logged-out
    ' session.
    If sessionContext Is Nothing Then
      Response.Redirect("Login.aspx?msg=to&from=MergeIP", True)
    Else
      If Not sessionContext.IsLoggedIn Then Response.Redirect("Login.aspx?msg=lo&from=MergeIP", True)
    End If
    lblWaitMessage.Text = ""
    Dim processingImport As Boolean = False
    Dim processingMerge As Boolean = False
    Dim processingDecrypt As Boolean = False
    Dim sendBackToMergeBabyData As Boolean = False
    ' The lock makes the check, the End call and the key removal one step for requests sharing
    ' this session, so a second request sees the keys already removed.
    SyncLock Session.SyncRoot
      Dim msg As String = String.Empty
      Dim successMsg As String = String.Empty
      If Session("merge_progress_pagetitle") IsNot Nothing Then
        lblWaitMessage.Visible = True
        lblWaitMessage.Text = CStr(Session("merge_progress_pagetitle"))
      End If
      'from importer page this will be first to run for a supermergeInProgress
      If Session("DecrptStarted") IsNot Nothing Then
        processingDecrypt = True
        mImportResult = CType(Session("DecrptStarted"), IAsyncResult)
        mImporter = CType(Session("Importer"), WSImporter)
        ' An unfinished job keeps its keys and leaves processingDecrypt True, so no redirect
        ' happens and a later load polls again.
        If mImportResult.IsCompleted Then
          Try
            Dim success As Boolean = mImporter.EndDecryptHT35TransferFile(mImportResult, msg)
            If Not success Then
              ' The value always starts with "!": "!" alone marks success, and "!" followed by
              ' text carries the failure message.
              Session("DecrptFinished") = "!" & msg
            Else
              Session("DecrptFinished") = "!"
            End If
            sendBackToMergeBabyData = True
            Session.Remove("DecrptStarted")
          Catch ex As Exception
            ' The message is cut to 200 characters. The start key and the Importer are removed so
            ' the next load does not call the End method again for the same job.
            lblWaitMessage.Visible = True
            If ex.Message.Length > 200 Then
              lblWaitMessage.Text = ex.Message.Substring(0, 200)
            Else
              lblWaitMessage.Text = ex.Message
            End If
            btnGoBack.Visible = True
            Session.Remove("DecrptStarted")
            Session.Remove("Importer")
          End Try
        End If
      Else
        processingDecrypt = False
      End If

      If Session("ImportStarted") IsNot Nothing Then
        processingImport = True
        mImportResult = CType(Session("ImportStarted"), IAsyncResult)
        mImporter = CType(Session("Importer"), WSImporter)
        If mImportResult.IsCompleted Then
          Try
            Dim batchID As Guid
            Dim success As Boolean = mImporter.EndImportData(mImportResult, msg, batchID)
            ' A successful import stores a summary such as " Infants Imported: 3, Other People
            ' Imported: 5, Rows Imported: 40" and the batch ID. A failed import stores only the
            ' message. Either way the page returns to MergeData.aspx.
            If success Then
              successMsg &= " Infants Imported: " & mImporter.BabiesTranslated.ToString
              successMsg &= ", Other People Imported: " & mImporter.OtherPeopleTranslated.ToString
              successMsg &= ", Rows Imported: " & mImporter.RowsTranslated.ToString
              Session("ImportResults") = successMsg
              Session("merger_mgidBatchID") = batchID
              sendBackToMergeBabyData = True
              Session.Remove("ImportStarted")
            Else
              Session("ImportResults") = msg
              Session.Remove("ImportStarted")
              sendBackToMergeBabyData = True
            End If
          Catch ex As Exception
            lblWaitMessage.Visible = True
            If ex.Message.Length > 200 Then
              lblWaitMessage.Text = ex.Message.Substring(0, 200)
            Else
              lblWaitMessage.Text = ex.Message
            End If
            btnGoBack.Visible = True
            Session.Remove("ImportStarted")
            Session.Remove("Importer")
          End Try
        End If
      Else
        processingImport = False
      End If

      If Session("MergeStarted") IsNot Nothing Then
        'we're in a merge IP
        processingMerge = True
        Try
          Dim result As Int16
          Dim mergeDone As Boolean = False
          mMergeResult = CType(Session("MergeStarted"), IAsyncResult)
          ' Only the first worker key present decides which End method runs: automatic merge, then
          ' single row into view, then merge from a match candidate.
          If Session("AsyncMerger") IsNot Nothing Then 'checks for autoMerge
            mMerger = CType(Session("AsyncMerger"), WSMerger)  'per msdn.com, cast the async object as your class
            If mMergeResult.IsCompleted Then 'look for the async pattern's flag
              'run the merge
              result = mMerger.EndExecuteMerge(mMergeResult, msg)
              ' An automatic merge clears MergeResultIsStatus, while both manual kinds set it to
              ' 0.
              If Session("MergeResultIsStatus") IsNot Nothing Then Session.Remove("MergeResultIsStatus")
              mergeDone = True
              Session.Remove("AsyncMerger")
            End If
          Else 'check for in-view merge
            If Session("AsyncMergerSingleRow") IsNot Nothing Then
              mMerger = CType(Session("AsyncMergerSingleRow"), WSMerger)
              If mMergeResult.IsCompleted Then
                result = mMerger.EndManualMergeSingleRowIntoView(mMergeResult, msg)
                mergeDone = True
                Session.Add("MergeResultIsStatus", 0)
                Session.Remove("AsyncMergerSingleRow")
              End If
            Else 'check for merge from candidates
              If Session("AsyncMergerCandRow") IsNot Nothing Then
                mMerger = CType(Session("AsyncMergerCandRow"), WSMerger)
                If mMergeResult.IsCompleted Then
                  result = mMerger.EndManualMergeFromMatchCandidate(mMergeResult, msg)
                  mergeDone = True
                  Session.Add("MergeResultIsStatus", 0)
                  Session.Remove("AsyncMergerCandRow")
                End If
              End If 'not going to do anything if not a supported run/delivery type
            End If
          End If

          ' mergeDone is True only when an End method ran during this request.
          If mergeDone Then 'roundabout way to figure out whether we came and went above
            'done signal that export can be attempted now
            If Session("MergeResult") IsNot Nothing Then
              Session.Remove("MergeResult")
            End If
            ' MergeData.aspx gets the report dataset, the result code and the message, and losing
            ' the MergeStarted key marks the merge as finished.
            Session.Add("MergeResultsDataSet", mMerger.GetMergeReportDataSet)
            Session.Add("MergeResult", result)
            Session.Add("MergeResultMsg", msg)
            Session.Remove("MergeStarted")
            mMerger = Nothing
            sendBackToMergeBabyData = True
          End If
        Catch ex As Exception
          lblWaitMessage.Visible = True
          ' Merge errors keep up to 300 characters, and every merge worker key is cleared.
          If ex.Message.Length > 300 Then
            lblWaitMessage.Text = ex.Message.Substring(0, 300)
          Else
            lblWaitMessage.Text = ex.Message
          End If
          btnGoBack.Visible = True
          Session.Remove("MergeStarted")
          Session.Remove("AsyncMerger")
          Session.Remove("AsyncMergerSingleRow")
          Session.Remove("AsyncMergerCandRow")
        End Try
      Else
        processingMerge = False
      End If
    End SyncLock

    ' And binds tighter than Or, so the page redirects when something finished or when no job is
    ' running at all. After an error, the job flags stay True and sendBackToMergeBabyData stays
    ' False, so the page stays up to show the error and Go Back.
    If sendBackToMergeBabyData Or Not processingMerge And Not processingImport And Not processingDecrypt Then
      GoBack()
    End If
  End Sub

  Private Sub GoBack()
    ' Passing False lets the current response finish instead of ending it at once.
    Response.Redirect("MergeData.aspx", False)
  End Sub

  Private Sub btnGoBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoBack.Click
    GoBack()
  End Sub

End Class
