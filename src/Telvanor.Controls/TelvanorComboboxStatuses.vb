Imports System.Windows.Forms
Imports Telvanor.Kernel
Imports IStatus = Telvanor.Reflection.Reflection.Telvanor.BusinessObjects.__status

''' <summary>
''' Combobox со списком статусов. Наследуем Treeview.
''' </summary>
''' <seealso cref="Telvanor.Controls.TelvanorComboboxTreeView" />
Public Class TelvanorComboboxStatuses
    Inherits TelvanorComboboxTreeView

#Region "Fields"

    ''' <summary>
    ''' Список изображений узлов.
    ''' </summary>
    Private ReadOnly cImages As ImageList

    ''' <summary>
    ''' Событие, которое происходит при изменении значения элемента управления.
    ''' </summary>
    Public Event Changed As ChangedEventHandler

#End Region

#Region "Properties"

    ''' <summary>
    ''' Показывать ли узел "Any category"
    ''' </summary>
    ''' <value>
    ''' <para>Тип: <see cref="System.Boolean">Boolean</see></para>
    ''' <para>Значение по умолчанию: <c>False</c></para>
    ''' </value>
    Public Property ShowNodeAnyCategory As Boolean = False

#End Region

#Region "Constructors"

    Public Sub New()
        cImages = New ImageList With {
            .ColorDepth = ColorDepth.Depth32Bit,
            .ImageSize = New Size(16, 16),
            .TransparentColor = Color.Transparent
        }
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Происходит после изменения состояния/значения выбора узла.
    ''' </summary>
    ''' <param name="sender">
    '''     <para>Тип: <see cref="System.Object">Object</see></para>
    '''     <para>Источник события.</para>
    ''' </param>
    ''' <param name="e">
    '''     <para>Тип: <see cref="System.Windows.Forms.TreeViewEventArgs">TreeViewEventArgs</see></para>
    '''     <para>Данные события.</para>
    ''' </param>
    Private Sub StatusesAfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Unknown means the check changed from code, so only user actions raise Changed.
        If e.Action = TreeViewAction.Unknown Then Return
        If Not UseCheckBoxes Then Return

        RaiseEvent Changed(sender, e)
    End Sub

    ''' <summary>
    ''' Возникает после выделения узла <see cref="P:System.Windows.Forms.TreeView.SelectedNode" /> в элементе управления <see cref="T:System.Windows.Forms.TreeView" />.
    ''' </summary>
    ''' <param name="sender">
    '''     <para>Тип: <see cref="System.Object">Object</see></para>
    '''     <para>Источник события.</para>
    ''' </param>
    ''' <param name="e">
    '''     <para>Тип: <see cref="System.Windows.Forms.TreeViewEventArgs">TreeViewEventArgs</see></para>
    '''     <para>Данные события.</para>
    ''' </param>
    Private Sub StatusesAfterSelect(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterSelect
        If e.Action = TreeViewAction.Unknown Then Return
        ' Without checkboxes, only selection raises Changed. This keeps one event per user action.
        If UseCheckBoxes Then Return

        RaiseEvent Changed(sender, e)
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Получение идентификатора выбранного статуса.
    ''' </summary>
    ''' <returns>Целое число.</returns>
    Public Function GetStatusId() As Integer
        ' Returns 0 when nothing is selected. A selected node's name must be numeric text, or CInt
        ' throws. This applies to the "any" node's name as well as to status ids.
        Return If(Not Me.SelectedNode Is Nothing, CInt(Me.SelectedNode.Name), 0)
    End Function

    ''' <summary>
    ''' Заполнение данных.
    ''' </summary>
    Public Sub Init(tnCategoryId As Integer)
        ' Skipped in the designer, so no statuses are loaded and no resources are read there.
        If DesignMode Then Return

        Nodes.Clear()
        ResetText()
        Invalidate()

        Images.Images.Clear()

        cImages.Images.Clear()
        ' Index 0 is the "any" node's image and index 1 the status image, matching the ImageIndex
        ' values below.
        cImages.Images.Add(My.Resources.back)
        cImages.Images.Add(My.Resources.status_off)
        Me.Images = cImages

        Dim lstNodes As New List(Of TreeNode)
        Dim Statuses As New Telvanor.BusinessObjects.Statuses

        ' Only Admin and Avk load statuses. Any other app type leaves the list empty, so at most
        ' the "any" node is shown.
        If App.GetAppType = AppType.Admin Then Statuses.GetAll()
        If App.GetAppType = AppType.Avk Then Statuses.GetAllForUser(GlobalInstances.User)

        Dim Restart As Boolean

        ' Added before the statuses so the "any" node stays first. It is off by default.
        If ShowNodeAnyCategory Then
            Dim tnNode As New TreeNode(New Languages.Translator().GetCaption("node_name_any_status", GlobalInstances.Language)) With {
                .Name = A4Settings.StringDefaultStatus,
                .ImageIndex = 0,
                .SelectedImageIndex = 0
            }
            lstNodes.Add(tnNode)
        End If

        ' Keeps only statuses whose category equals tnCategoryId. Removing inside For Each breaks
        ' the enumerator, so each pass removes one item and restarts. For example, 3 foreign
        ' statuses take 4 passes.
        Do
            Restart = False
            For Each Status As IStatus In Statuses.Items
                If Status.__Fk_Category = tnCategoryId Then Continue For
                Statuses.Items.Remove(Status)
                Restart = True
                Exit For
            Next
        Loop While Restart

        For Each Status As IStatus In Statuses.Items
            ' The id is stored as text so that GetStatusId can turn it back with CInt.
            Dim tnNode As New TreeNode(Status.__Name) With {
                .Name = Status.__Pk_id.ToString,
                .ImageIndex = 1,
                .SelectedImageIndex = 1
            }
            lstNodes.Add(tnNode)
        Next

        Me.Nodes = lstNodes

    End Sub

#End Region

    ''' <summary>
    ''' Представляет метод, обработчик события, которое учитывает состояние/значение выбора узла дерева.
    ''' </summary>
    ''' <param name="sender">
    '''     <para>Тип: <see cref="System.Object">Object</see></para>
    '''     <para>Источник события.</para>
    ''' </param>
    ''' <param name="e">
    '''     <para>Тип: <see cref="System.Windows.Forms.TreeViewEventArgs">TreeViewEventArgs</see></para>
    '''     <para>Данные события.</para>
    ''' </param>
    Public Delegate Sub ChangedEventHandler(sender As Object, e As TreeViewEventArgs)

End Class
