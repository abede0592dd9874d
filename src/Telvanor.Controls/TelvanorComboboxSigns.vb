Imports System.Windows.Forms
Imports Telvanor.Kernel

''' <summary>
''' Combobox со списком подписантов.
''' </summary>
''' <seealso cref="Telvanor.Controls.TelvanorComboboxTreeView" />
Public Class TelvanorComboboxSigns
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
    Private Sub SignsAfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Unknown means the check changed from code, not by mouse or keyboard, so only user
        ' actions raise Changed.
        If e.Action = TreeViewAction.Unknown Then Return
        ' In checkbox mode Changed comes only from checks. Without checkboxes it comes only from
        ' selection.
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
    Private Sub SignsAfterSelect(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterSelect
        If e.Action = TreeViewAction.Unknown Then Return
        If UseCheckBoxes Then Return

        RaiseEvent Changed(sender, e)
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Заполнение данных.
    ''' </summary>
    Public Sub Init()
        ' Skipped in the designer, so the certificate store is never opened and resources are
        ' never loaded there.
        If DesignMode Then Return

        Nodes.Clear()
        ResetText()
        Invalidate()

        cImages.Images.Clear()
        ' Every node uses image index 0, so this single image must stay first.
        cImages.Images.Add(My.Resources.howAsNew)
        Me.Images = cImages

        Dim lstNodes As New List(Of TreeNode)

        ' The "any" node always comes first. With an empty store it is the only entry.
        Dim tnNode As New TreeNode(New Languages.Translator().GetCaption("node_name_any_sign", GlobalInstances.Language)) With {
            .Name = A4Settings.StringDefaultSign,
            .ImageIndex = 0,
            .SelectedImageIndex = 0
        }
        lstNodes.Add(tnNode)

        ' Reads the current user's personal store read-only. Each certificate becomes one node,
        ' titled by its Subject and named by its serial number string. Two certificates with the
        ' same subject therefore appear with identical captions.
        Using Store As New System.Security.Cryptography.X509Certificates.X509Store(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
            Store.Open(System.Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
            For Each Certificate As System.Security.Cryptography.X509Certificates.X509Certificate2 In Store.Certificates
                Dim Signer As New TreeNode(Certificate.Subject) With {
                    .Name = Certificate.GetSerialNumberString(),
                    .ImageIndex = 0,
                    .SelectedImageIndex = 0
                }
                lstNodes.Add(Signer)
            Next
            Store.Close()
        End Using

        ' The whole list is assigned at once, after the store has been read.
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
    '''     <para>Тип: <see cref="System.EventArgs">EventArgs</see></para>
    '''     <para>Данные события.</para>
    ''' </param>
    Public Delegate Sub ChangedEventHandler(sender As Object, e As EventArgs)

End Class
