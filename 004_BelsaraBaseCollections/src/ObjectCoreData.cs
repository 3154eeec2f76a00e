/*
 * Small shared types: an item-key enum whose only member is None, an argument holder carrying the
 * item Type to create, and a delegate for add or remove notifications.
 */
using System;
using Belsara.BaseCollections;

namespace Belsara.BaseCollections
{
    public enum ObjectItemKey
    {
        None,
    }

    #region ObjectCreateItemArgs
    public class ObjectCreateItemArgs
    {
        public Type ItemType = null;
        public ObjectCreateItemArgs(Type itemType)
        {
            ItemType = itemType;
        }
    }
    #endregion

    #region CollectionBaseEventHandler
    /// <summary>
    /// オブジェクトコレクション内のアイテムが追加/削除された場合に通知するデリゲートです。
    /// </summary>
    public delegate void CollectionBaseEventHandler(object sender, EventArgs e);
    #endregion
}
