/*
 * Keeps items in an ordered Collection and a key Dictionary that must always hold the same items.
 * Add, Insert, Remove and Clear update both, clear the collection's saved flag and raise Changed
 * unless ChangedEnabled is false. New items are built by reflection from ObjectCreateItemArgs,
 * passing this collection and the key to the item constructor. Reordering runs through SetIndex,
 * which takes an item out and puts it back at the target position. Import reconciles with another
 * collection and reuses existing item objects by key. The XML methods write each item as an "Item"
 * element.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Xml;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
	[Serializable]
	public abstract class FixedKeyCollectionBase<TCollection, TKey, TItem>: System.Collections.Generic.IEnumerable<TItem>, IDisposable
		where TCollection : FixedKeyCollectionBase<TCollection, TKey, TItem>
		where TKey : struct
		where TItem : FixedKeyObjectItemBase<TCollection, TKey, TItem> {

		#region プロパティとメソッド

		public event CollectionBaseEventHandler Changed;
		/// <summary>
		/// When false, OnChanged stays silent; Import turns it off while it rebuilds and raises a
		/// single Changed at the end.
		/// </summary>
		public bool ChangedEnabled = true;

		protected bool _disposed = false;

		protected Collection<TItem> _items = null;
		protected Dictionary<TKey, TItem> _keyItems = null;

		/// <summary>
		/// Flag for the collection's own changes only; the Saved property combines it with every
		/// item's flag.
		/// </summary>
		protected bool _saved = true;

		protected ObjectCreateItemArgs _objectCreateItemArgs = null;
		/// <summary>
		/// When set, this replaces the default creation args in GetObjectCreateItemArgs, so Add
		/// creates the custom item type.
		/// </summary>
		protected ObjectCreateItemArgs _custamObjectCreateItemArgs = null;

		public FixedKeyCollectionBase() {
			CreateObjects();
		}

		~FixedKeyCollectionBase() { Dispose( false ); }

		public void Dispose() {
			Dispose( true );
			GC.SuppressFinalize( this );
		}

		/// <summary>
		/// Only drops the event handlers and container references; the items themselves are not
		/// disposed here.
		/// </summary>
		protected virtual void Dispose( bool disposing ) {
			if ( _disposed == false ) {
				if ( disposing ) {
				}
				Changed = null;

				_items = null;
				_keyItems = null;

				_disposed = true;
			}
		}

		protected virtual object CreateItem( TKey key ) {
			return ( CreateItem( key, GetObjectCreateItemArgs() ) );
		}

		protected virtual object CreateItem( TKey key, ObjectCreateItemArgs args ) {
			// The item type needs a public constructor taking (collection, key), because exactly
			// these two values are passed.
			return ( args.ItemType.InvokeMember( null, System.Reflection.BindingFlags.CreateInstance, null, null, new object[] { this, key } ) );
		}

		public virtual ObjectCreateItemArgs CustamObjectCreateItemArgs {
			get { return ( _custamObjectCreateItemArgs ); }
			set { _custamObjectCreateItemArgs = value; }
		}

		public virtual ObjectCreateItemArgs GetObjectCreateItemArgs() {
			return ( _custamObjectCreateItemArgs != null ? _custamObjectCreateItemArgs : _objectCreateItemArgs );
		}

		public virtual Type ItemType {
			get { return ( typeof( TItem ) ); }
		}

		/// <summary>
		/// Runs from the base constructor and again from Clone, so an override runs before derived
		/// constructors have set their own fields.
		/// </summary>
		protected virtual void CreateObjects() {
			_items = new Collection<TItem>();
			_keyItems = new Dictionary<TKey, TItem>();
			_objectCreateItemArgs = new ObjectCreateItemArgs( ItemType );
		}

		public virtual int Count {
			get { return ( _items.Count ); }
		}

		public virtual bool Contains( TKey key ) {
			return ( _keyItems.ContainsKey( key ) );
		}

		public virtual bool Contains( TItem item ) {
			return ( _items.Contains( item ) );
		}

		System.Collections.Generic.IEnumerator<TItem> System.Collections.Generic.IEnumerable<TItem>.GetEnumerator() {
			return ( _items.GetEnumerator() );
		}

		System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() {
			return ( _items.GetEnumerator() );
		}

		virtual protected void OnChanged( EventArgs e ) {
			if( ChangedEnabled ) {
				if ( Changed != null ) {
					Changed( this, e );
				}
			}
		}

		public virtual void Clear() {
			if ( _items.Count != 0 ) {
				_items.Clear();
				_keyItems.Clear();

				_saved = false;
				OnChanged( new EventArgs() );
			}
		}

		/// <summary>
		/// Keys must be unique, because Dictionary.Add throws on a duplicate key.
		/// </summary>
		virtual	protected void Add( TItem item ) {
			_items.Add( item );
			_keyItems.Add( item.Key, item );

			_saved = false;
			OnChanged( new EventArgs() );
		}

		public virtual TItem Add( TKey key ) {
			TItem item = ( TItem )CreateItem( key );
			Add( item );
			return ( item );
		}

		public virtual TItem Add( TKey key, System.Drawing.Image image ) {
			TItem item = ( TItem )CreateItem( key );
			item.Image = image;
			Add( item );
			return ( item );
		}

		virtual	protected void Insert( int index, TItem item ) {
			// An index at or past Count appends the item, so Insert never fails on a too-large
			// index.
			if ( index < _items.Count ) {
				_items.Insert( index, item );
			}
			else {
				_items.Add( item );
			}
			_keyItems.Add( item.Key, item );

			_saved = false;
			OnChanged( new EventArgs() );
		}

		/// <summary>
		/// Returns true and raises Changed even when the item was not in the collection.
		/// </summary>
		public virtual bool Remove( TItem item ) {
			_keyItems.Remove( item.Key );
			_items.Remove( item );

			_saved = false;
			OnChanged( new EventArgs() );
			return ( true );
		}

		public virtual void Remove( TKey key ) {
			// The indexer throws KeyNotFoundException when the key is missing; TryItem returns
			// null instead.
			Remove( _keyItems[ key ] );
		}

		public virtual void RemoveAt( int Index ) {
			Remove( _items[ Index ] );
		}

		public virtual TItem this[ TKey key ] {
			get {
				return ( _keyItems[ key ] );
			}
		}

		public virtual TItem TryItem( TKey key ) {
			TItem result = null;
			if ( _keyItems.ContainsKey( key ) ) {
				result = _keyItems[ key ];
			}
			return ( result );
		}

		/// <summary>
		/// Compares with Equals, which is reference identity unless an item type overrides it.
		/// </summary>
		public virtual TItem ItemOfEquals( TItem item ) {
			TItem result = null;

			foreach ( TItem targetItem in this ) {
				if ( targetItem.Equals( item ) ) {
					result = targetItem;
					break;
				}
			}

			return ( result );
		}

		public virtual int IndexOf( TItem item ) {
			return ( _items.IndexOf( item ) );
		}

		public virtual int IndexOf( TKey key ) {
			return ( IndexOf( this[ key ] ) );
		}

		public virtual TItem ItemAt( int index ) {
			return ( _items[ index ] );
		}

		/// <summary>
		/// Does nothing for a negative index or the current position. Example: with items A,B,C,
		/// SetIndex(A,2) takes C as the target, removes A to leave B,C, and Insert(2) appends to
		/// give B,C,A.
		/// </summary>
		public virtual void SetIndex( TItem item, int index ) {
			if ( ( IndexOf( item ) != index ) && ( index >= 0 ) ) {
				TItem afterItem = null;
				if ( index < _items.Count ) {
					afterItem = this.ItemAt( index );
				}

				// Both containers must drop the item first because Insert and Add put it back into
				// the dictionary and would throw on the duplicate key.
				_keyItems.Remove( item.Key );
				_items.Remove( item );
				if ( afterItem != null ) {
					Insert( index, item );
				}
				else {
					Add( item );
				}
			}
		}

		public virtual void SetIndex( TKey key, int index ) {
			SetIndex( this[ key ], index );
		}

		public virtual void MovePositionBefore( TItem item, TKey afterKey ) {
			// A missing key counts as no anchor, which moves the item to the end here and to the
			// start in MovePositionAfter.
			if ( Contains( afterKey ) ) {
				this.MovePositionBefore( item, this[ afterKey ] );
			}
			else {
				this.MovePositionBefore( item, null );
			}
		}
		/// <summary>
		/// The target index is the anchor's position, or Count without an anchor, minus one when
		/// the item sits earlier. Example: for A,B,C,D, moving A before D gives 3-1=2, so SetIndex
		/// yields B,C,A,D.
		/// </summary>
		public virtual void MovePositionBefore( TItem item, TItem afterItem ) {
			int index = Count;
			if ( afterItem != null ) {
				index = IndexOf( afterItem );
			}
			int currentIndex = IndexOf( item );
			if ( ( currentIndex >= 0 ) && ( currentIndex < index ) ) {
				index--;
			}
			this.SetIndex( item, index );
		}
		public virtual void MovePositionAfter( TItem item, TKey beforeKey ) {
			if ( Contains( beforeKey ) ) {
				this.MovePositionAfter( item, this[ beforeKey ] );
			}
			else {
				this.MovePositionAfter( item, null );
			}
		}
		/// <summary>
		/// The target is one past the anchor, or 0 without an anchor, minus one when the item sits
		/// earlier. Example: for A,B,C, moving A after C gives 3-1=2, so the result is B,C,A.
		/// </summary>
		public virtual void MovePositionAfter( TItem item, TItem beforeItem ) {
			int index = 0;
			if ( beforeItem != null ) {
				index = IndexOf( beforeItem ) + 1;
			}
			int currentIndex = IndexOf( item );
			if ( ( currentIndex >= 0 ) && ( currentIndex < index ) ) {
				index--;
			}
			this.SetIndex( item, index );
		}

		/// <summary>
		/// Reads true only when the collection and every item are saved; setting it pushes the
		/// value down to all items.
		/// </summary>
		public virtual bool Saved {
			get {
				bool result = _saved;
				foreach ( TItem item in this ) {
					result &= item.Saved;
				}
				return ( result );
			}
			set {
				_saved = value;
				foreach ( TItem item in this ) {
					item.Saved = value;
				}
			}
		}

		public virtual TCollection Clone() {
			// MemberwiseClone also copies the Changed delegate and the custom args. The clone's
			// final Import therefore notifies the original's subscribers.
			TCollection result = ( TCollection )( this.MemberwiseClone() );
			// Fresh containers keep the copy from sharing lists with the original; Import then
			// fills them with new item objects.
			result.CreateObjects();
			result.Import( ( TCollection )this );
			return ( result );
		}

		/// <summary>
		/// Items whose keys are missing from the source are removed first. The rest are then
		/// rebuilt in the source's order. A surviving object is reused only when its runtime type
		/// matches, otherwise a new item of the source item's type is created, and each item copies
		/// its data through Import.
		/// </summary>
		virtual public void Import( TCollection sourceCollection ) {

			ChangedEnabled = false;

			// The loop runs backwards so that removals do not shift the indexes still to be
			// visited.
			for ( int i = ( this.Count - 1 ); i >= 0; i-- ) {
				TItem importItem = ItemAt( i );
				if ( sourceCollection.Contains( importItem.Key ) == false ) {
					Remove( importItem.Key );
				}
			}

			Dictionary<TKey, TItem> importItemList = new Dictionary<TKey, TItem>();
			foreach ( KeyValuePair<TKey, TItem> importKeyItem in _keyItems ) {
				importItemList.Add( importKeyItem.Key, importKeyItem.Value );
			}

			_items.Clear();
			_keyItems.Clear();

			foreach ( TItem item in sourceCollection ) {
				TItem importItem = null;
				if ( importItemList.ContainsKey( item.Key ) ) {
					importItem = importItemList[ item.Key ];
					if ( importItem.GetType() == item.GetType() ) {
						importItemList.Remove( item.Key );
					}
					else {
						importItem = null;
					}
				}

				if ( importItem == null ) {
					importItem = ( TItem )CreateItem( item.Key, new ObjectCreateItemArgs( item.GetType() ) );
				}

				Add( importItem );
				importItem.Import( item );
			}

			// The Remove and Add calls above cleared the flag, so the source's flag is restored
			// here.
			_saved = sourceCollection._saved;

			// Events are switched back on whatever value ChangedEnabled held before.
			ChangedEnabled = true;

			OnChanged( new EventArgs() );
		}

		virtual public void LoadXml( XmlElement parent ) {
			Clear();

			foreach ( XmlElement targetElement in parent.ChildNodes ) {
				if ( targetElement.Name == "Item" ) {
					// Items are created with the default key, and item.LoadXml reads the real Key
					// before Add indexes it.
					TItem item = ( TItem )CreateItem( default( TKey ) );
					item.LoadXml( targetElement );
					Add( item );
				}
			}
		}

		virtual public void LoadXml( XmlElement parent, XmlIOArgs args ) {
			Clear();

			foreach ( XmlElement targetElement in parent.ChildNodes ) {
				if ( targetElement.Name == "Item" ) {
					TItem item = ( TItem )CreateItem( default( TKey ) );
					item.LoadXml( targetElement, args );
					Add( item );
				}
			}
		}

		virtual public void AppendXml( XmlElement parent ) {
			foreach ( TItem item in this ) {
				item.AppendXml( XmlTools.AppendElement( parent, "Item" ) );
			}
		}

		virtual public void AppendXml( XmlElement parent, XmlIOArgs args ) {
			foreach ( TItem item in this ) {
				item.AppendXml( XmlTools.AppendElement( parent, "Item" ), args );
			}
		}

		virtual public void WriteXml( XmlWriter writer, XmlIOArgs args ) {
			foreach ( TItem item in this ) {
				writer.WriteStartElement( "Item" );
				// The item writes its attributes and then its child content inside the open "Item"
				// element.
				item.WriteXml( writer, args );
				writer.WriteEndElement();
			}
		}

		#endregion
	}
}
