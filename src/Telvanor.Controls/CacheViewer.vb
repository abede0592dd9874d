' Shows, for each document category, a pie chart of how many of its documents are in the local
' cache, and can delete the cache files. Init takes the cached items, resets the charts and
' counts, loads each category's database total, then starts a background worker. That worker
' counts items per category and creates or updates the charts through Invoke. A second worker
' deletes the cache files, then raises RefreshCache so the host can call Init again.
Imports System.ComponentModel

Public Class CacheViewer

    Public Event RefreshCache()

    Private WithEvents _BackgroundCacheCleaner As BackgroundWorker

    Private WithEvents _BackgroundWorker As BackgroundWorker

    ''' <summary>
    ''' Holds the same dictionary object passed to Init, so clearing it also empties the caller's
    ''' dictionary.
    ''' </summary>
    Private _itemRead As Dictionary(Of Integer, BusinessObjects.CacheItem)
    ''' <summary>
    ''' Cached item count per category id, rebuilt from zero on each Init run.
    ''' </summary>
    Private _categoriesForCache As Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Total documents per category id from the database, filled by Init before the worker starts.
    ''' </summary>
    Private _categoriesForTotal As Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' One chart per category id, disposed and rebuilt on each Init run.
    ''' </summary>
    Private _createdCharts As Dictionary(Of Integer, PieChart)


    Public Sub New()

        _BackgroundCacheCleaner = New ComponentModel.BackgroundWorker
        _BackgroundWorker = New ComponentModel.BackgroundWorker

        _categoriesForCache = New Dictionary(Of Integer, Integer)
        _categoriesForTotal = New Dictionary(Of Integer, Integer)
        _createdCharts = New Dictionary(Of Integer, PieChart)

        InitializeComponent()
    End Sub


#Region "Background worker per la pulizia cache"

    Private Sub _BackgroundCacheCleaner_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles _BackgroundCacheCleaner.DoWork
        ' Searches the cache folder under the user's ApplicationData folder, including every
        ' subfolder, for files matching the cache search pattern.
        Dim fileList() As String = IO.Directory.GetFiles(IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Kernel.SysPath.CachePathName), Kernel.SysPath.CacheSearchPattern, IO.SearchOption.AllDirectories)
        For i As Integer = 0 To fileList.Count - 1
            Try
                IO.File.Delete(fileList(i))
            Catch ex As Exception
                ' A file that cannot be deleted is logged, and the loop goes on with the rest.
                Kernel.GlobalInstances.Logger.__Write("PROBLEMA ELIMINAZIONE: " & fileList(i), Kernel.MessageType.Error)
            End Try
        Next
    End Sub

    Private Sub _BackgroundCacheCleaner_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _BackgroundCacheCleaner.RunWorkerCompleted
        btnClearCache.Enabled = True
        ' The items just read no longer match the emptied folder, so they are dropped before
        ' RefreshCache asks for a reload.
        _itemRead.Clear()
        RaiseEvent RefreshCache()
    End Sub

#End Region


#Region "Background worker per la ricerca elementi in cache"

    Private Sub _BackgroundWorker_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles _BackgroundWorker.DoWork
        Try
            ' Each item adds one to its category's count, so the chart values grow as the loop
            ' runs.
            For Each _thisCacheItem As KeyValuePair(Of Integer, BusinessObjects.CacheItem) In _itemRead
                Dim _categoryId As Integer = _thisCacheItem.Value.CategoryId
                'aggiorno il grafico della categoria
                If _createdCharts.ContainsKey(_categoryId) Then
                    ' The category's chart already exists, so only its count and values change.
                    ' Invoke runs the update on the chart's thread, not the worker thread.
                    _categoriesForCache(_categoryId) += 1
                    _createdCharts(_categoryId).Invoke(Sub()
                                                           ' The segment is a percentage of the database total,
                                                           ' using floating division then rounding. For
                                                           ' example, 3 cached of 12 total gives 300/12 = 25,
                                                           ' and 1 of 3 gives 33. A zero total gives 0 instead
                                                           ' of dividing by zero.
                                                           _createdCharts(_categoryId).Segment = If(_categoriesForTotal(_categoryId) = 0, 0, CType((_categoriesForCache(_categoryId) * 100) / _categoriesForTotal(_categoryId), Integer))
                                                           _createdCharts(_categoryId).Total = _categoriesForTotal(_categoryId)
                                                           _createdCharts(_categoryId).InCache = _categoriesForCache(_categoryId)
                                                       End Sub)
                Else
                    'Creo ed aggiungo un nuovo grafico
                    Dim ctrl As New PieChart With {
                    .Width = CInt((Me.Width / 3) - 10),
                    .Height = CInt(Me.Width / 5),
                    .AutoRedraw = True,
                    .PresetDiskColor = Types.PieChartColors.Desaturated,
                    .PresetSegmentColor = Types.PieChartColors.Red,
                    .SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    }
                    Dim _categ As New BusinessObjects.Categories
                    _categ.GetById(_categoryId)

                    ' The caption is the name of the first category returned for this id.
                    ctrl.Caption = _categ.Items(0).__Name

                    If Not _categoriesForCache.ContainsKey(_categoryId) Then
                        _categoriesForCache.Add(_categoryId, 0)
                    End If
                    _categoriesForCache(_categoryId) += 1

                    ' Registering the chart here sends later items of this category to the update
                    ' branch above.
                    _createdCharts.Add(_categoryId, ctrl)

                    ' Adding to the panel goes through Invoke because DoWork runs off the UI
                    ' thread.
                    pnlCharts.Invoke(Sub() pnlCharts.Controls.Add(ctrl))

                    ctrl.Invoke(Sub()
                                    ctrl.Segment = If(_categoriesForTotal(_categoryId) = 0, 0, CType((_categoriesForCache(_categoryId) * 100) / _categoriesForTotal(_categoryId), Integer))
                                    _createdCharts(_categoryId).Total = _categoriesForTotal(_categoryId)
                                    _createdCharts(_categoryId).InCache = _categoriesForCache(_categoryId)
                                End Sub)

                End If
            Next
        Catch ex As Exception
            ' Any exception ends the whole loop, and only its message is logged.
            Kernel.GlobalInstances.Logger.__Write(ex.Message, Kernel.MessageType.Error)
        End Try
    End Sub

    Private Sub _BackgroundWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _BackgroundWorker.RunWorkerCompleted
        ' Re-enables the buttons that Init disabled.
        btnRefresh.Enabled = True
        btnClearCache.Enabled = True
    End Sub

#End Region


#Region "Gestione pulsanti"

    Private Sub btnClearCache_Click(sender As Object, e As EventArgs) Handles btnClearCache.Click
        ' Deletion starts only after the user answers Yes to this warning dialog.
        Dim result As DialogResult = Kernel.MsgBox.Show("CONFERMI LO SVUOTAMENTO DELLA CACHE?", Types.MessageboxStyle.Warning, Types.MessageboxButtonsStyle.YesNo, Kernel.SysPaths.Instance.GetPath(Kernel.SysPath.ResourcesPath) & "images\32x32\Warning.png", 30)
        If result = DialogResult.Yes Then
            ' The button stays disabled until RunWorkerCompleted, so a second clear cannot start
            ' while the cleaner is busy.
            btnClearCache.Enabled = False
            _BackgroundCacheCleaner.RunWorkerAsync()
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The button does not reload anything itself. It only raises RefreshCache.
        RaiseEvent RefreshCache()
    End Sub

#End Region


#Region "Gestione ridimensionamento controllo"

    Private Sub Me_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Resizing is skipped while the worker is still adding charts.
        If Not _BackgroundWorker.IsBusy Then
            ' Uses the same size formula as new charts in DoWork. For example, a width of 900
            ' gives charts of 290 by 180.
            Dim newWidth As Double = (Me.Width / 3) - 10
            Dim newHeight As Double = Me.Width / 5

            For Each chrt As KeyValuePair(Of Integer, PieChart) In _createdCharts
                chrt.Value.SetNewSize(New Size(CInt(newWidth), CInt(newHeight)))
            Next
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Rebuilds the charts from the given cached items, keyed by item id. It expects each item's
    ''' category to have an entry in the totals loaded below.
    ''' </summary>
    Public Sub Init(toCache As Dictionary(Of Integer, BusinessObjects.CacheItem))
        ' Both stay disabled until the worker completes, so clearing the cache cannot empty the list
        ' it is reading; if it is already busy, nothing new is processed.
        btnRefresh.Enabled = False
        btnClearCache.Enabled = False
        'salvo gli elementi letti in locale
        _itemRead = toCache

        'se il worker per la creazione della lista è impegnato non elaboro nulla (attendo il prossimo click dell'utente)
        If Not _BackgroundWorker.IsBusy Then
            'Se ho già elaborato dati precedenti resetto la lista dei controlli creati
            If _createdCharts.Count > 0 Then
                ' Disposing a control also removes it from the panel, so the old charts disappear
                ' before the new ones are built.
                For Each tmp As KeyValuePair(Of Integer, PieChart) In _createdCharts
                    tmp.Value.Dispose()
                Next
                _createdCharts.Clear()
            End If
            ' Both counters restart from zero so repeated Init calls do not add up.
            _categoriesForTotal.Clear()
            _categoriesForCache.Clear()

            'Ricavo il totale presente in banca dati per ogni categoria
            Dim allCategories As New Global.Telvanor.BusinessObjects.Categories
            ' Every category gets a total, even one with no cached items. Those categories get no
            ' chart, because charts are created only in DoWork.
            allCategories.GetAll()

            For Each categ As Global.Telvanor.Reflection.Reflection.Telvanor.BusinessObjects.__category In allCategories.Items
                Dim _docs As New Global.Telvanor.BusinessObjects.Documents
                ' The total is keyed by the category's primary key, the same id that
                ' CacheItem.CategoryId is looked up against.
                _categoriesForTotal.Add(categ.__Pk_id, _docs.CoundItemsForCategory(categ.__Pk_id))
            Next

            'Avvio l'elaborazione con il worker
            _BackgroundWorker.RunWorkerAsync()
        End If
    End Sub
End Class
