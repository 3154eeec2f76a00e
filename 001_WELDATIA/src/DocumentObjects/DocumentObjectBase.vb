' Generic base classes that tie Belsara keyed collections and their items to a Document. Each
' collection keeps the Document it was built with and exposes it and its Root. Each item has no
' document field of its own: it reaches both by casting its OwnerCollection back to the
' document-aware collection type. The document link is NonSerialized, so after deserialization it
' is Nothing until something sets it again. Dispose clears the link before passing on to the base.
Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Imports System.Windows.Forms

Namespace DocumentObjects
<Serializable()> _
Public MustInherit Class DocumentDataCountKeyCollectionBase(Of TCollection As DocumentDataCountKeyCollectionBase(Of TCollection, TItem), TItem As DocumentDataCountKeyObjectItemBase(Of TCollection, TItem))
	Inherits DataCountKeyCollectionBase(Of TCollection, TItem)
	<NonSerialized()> _
	Protected m_document As Document = Nothing
	Public Sub New(ByVal document As Document)
		MyBase.new()
		m_document = document
	End Sub
	''' <summary>
	''' Does its work only while _disposed is False. The document reference is dropped on both the
	''' disposing path and the finalizer path.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If Not _disposed Then
			If disposing Then
			End If
			m_document = Nothing
			MyBase.Dispose(disposing)
		End If
	End Sub
	Public ReadOnly Property Document() As Document
		Get
			Return m_document
		End Get
	End Property
	''' <summary>
	''' Throws NullReferenceException when m_document is Nothing, that is after Dispose, after
	''' deserialization, or when the collection was built with Nothing.
	''' </summary>
	Public ReadOnly Property Root() As WELDATIA.Root
		Get
			Return m_document.Root
		End Get
	End Property
End Class
<Serializable()> _
Public MustInherit Class DocumentDataCountKeyObjectItemBase(Of TCollection As DocumentDataCountKeyCollectionBase(Of TCollection, TItem), TItem As DocumentDataCountKeyObjectItemBase(Of TCollection, TItem))
	Inherits DataCountKeyObjectItemBase(Of TCollection, TItem)
	Public Sub New(ByVal ownerCollection As TCollection, ByVal key As Integer)
		MyBase.new(ownerCollection, key)
	End Sub
	Public ReadOnly Property Document() As Document
		Get
			' The DirectCast always succeeds, because TCollection is constrained to
			' DocumentDataCountKeyCollectionBase of the same type arguments.
			Return DirectCast(Me.OwnerCollection, DocumentDataCountKeyCollectionBase(Of TCollection, TItem)).Document
		End Get
	End Property
	Public ReadOnly Property Root() As WELDATIA.Root
		Get
			Return DirectCast(Me.OwnerCollection, DocumentDataCountKeyCollectionBase(Of TCollection, TItem)).Root
		End Get
	End Property
End Class
''' <summary>
''' Same arrangement as the count-key pair above, for collections keyed by a value-type TKey.
''' </summary>
<Serializable()> _
Public MustInherit Class DocumentFixedKeyCollectionBase(Of TCollection As DocumentFixedKeyCollectionBase(Of TCollection, TKey, TItem), TKey As Structure, TItem As FixedKeyObjectItemBase(Of TCollection, TKey, TItem))
	Inherits FixedKeyCollectionBase(Of TCollection, TKey, TItem)
	<NonSerialized()> _
	Protected m_document As Document = Nothing
	Public Sub New(ByVal document As Document)
		MyBase.new()
		m_document = document
	End Sub
	''' <summary>
	''' Same rule as the count-key Dispose: it runs once while _disposed is False and clears
	''' m_document on either path.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If Not _disposed Then
			If disposing Then
			End If
			m_document = Nothing
			MyBase.Dispose(disposing)
		End If
	End Sub
	Public ReadOnly Property Document() As Document
		Get
			Return m_document
		End Get
	End Property
	Public ReadOnly Property Root() As WELDATIA.Root
		Get
			Return m_document.Root
		End Get
	End Property
End Class
<Serializable()> _
Public MustInherit Class DocumentFixedKeyObjectItemBase(Of TCollection As DocumentFixedKeyCollectionBase(Of TCollection, TKey, TItem), TKey As Structure, TItem As DocumentFixedKeyObjectItemBase(Of TCollection, TKey, TItem))
	Inherits FixedKeyObjectItemBase(Of TCollection, TKey, TItem)
	Public Sub New(ByVal ownerCollection As TCollection, ByVal key As TKey)
		MyBase.new(ownerCollection, key)
	End Sub
	Public ReadOnly Property Document() As Document
		Get
			' The cast is guaranteed by the TCollection constraint. Both Document and Root
			' therefore depend on the owning collection still holding its document.
			Return DirectCast(Me.OwnerCollection, DocumentFixedKeyCollectionBase(Of TCollection, TKey, TItem)).Document
		End Get
	End Property
	Public ReadOnly Property Root() As WELDATIA.Root
		Get
			Return DirectCast(Me.OwnerCollection, DocumentFixedKeyCollectionBase(Of TCollection, TKey, TItem)).Root
		End Get
	End Property
End Class
End Namespace
