using System;

namespace Belsara.BaseCollections
{
    /// <summary>
    /// 格納されている値によりツリー表示を行うクラスの標準の処理を定義するクラスです。
    /// </summary>
    [Serializable]
    public class NodeCountKeyObjectItem<TCollection>
        : NodeCountKeyObjectItemBase<TCollection, NodeCountKeyObjectItem<TCollection>>
        where TCollection : NodeCountKeyCollectionBase<TCollection, NodeCountKeyObjectItem<TCollection>>
    {
        #region コンストラクタ

        /// <summary>
        /// 指定したコレクションの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="ownerCollection">items をコレクションとして持つCollectionBase</param>
        /// <param name="key">アイテムのキー</param>
        public NodeCountKeyObjectItem(TCollection ownerCollection, int key)
            : base(ownerCollection, key)
        {
        }
        #endregion
    }
}
