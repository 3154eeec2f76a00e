/*
 * Keeps a list of TemporaryFile entries under counting integer keys, each built from a type, an
 * optional parent folder, a name prefix and an extension. The AddFile and AddFolder shortcuts all
 * end in Add. Add takes the next key from CreateKey, builds the entry with CreateItem and
 * registers it through the base Add. Remove and Dispose dispose the entries, so their files or
 * folders go with them.
 */
using System;

using System.IO;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
    #region TemporaryFilesクラス
    /// <summary>一時ファイルリスト</summary>
    public class TemporaryFiles
        : CountKeyCollectionBase<TemporaryFiles, TemporaryFile>
    {
        /// <summary>デフォルトで作成するFile名のPrefix</summary>
        protected string _defaultFileNamePrefix = "";
        /// <summary>
        /// Prefix used by the parameterless AddFolder. The file prefix is used by AddFile() and by
        /// the CreateItem(int, ObjectCreateItemArgs) override.
        /// </summary>
        protected string _defaultFolderNamePrefix = "";

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public TemporaryFiles()
            : base()
        {
        }

        /// <summary>
        /// With the parameterless constructor, both prefixes stay as empty strings.
        /// </summary>
        public TemporaryFiles(string defaultFileNamePrefix, string defaultFolderNamePrefix)
            : base()
        {
            _defaultFileNamePrefix = defaultFileNamePrefix;
            _defaultFolderNamePrefix = defaultFolderNamePrefix;
        }

        public TemporaryFile AddFile()
        {
            // No parent folder and no extension; only the default file prefix is supplied.
            return Add(TemporaryType.File, null, _defaultFileNamePrefix, null);
        }

        public TemporaryFile AddFile(string namePrefix)
        {
            return Add(TemporaryType.File, null, namePrefix, null);
        }

        public TemporaryFile AddFile(TemporaryFile parentFolder, string namePrefix)
        {
            return Add(TemporaryType.File, parentFolder, namePrefix, null);
        }

        public TemporaryFile AddFile(TemporaryFile parentFolder, string namePrefix, string extension)
        {
            return Add(TemporaryType.File, parentFolder, namePrefix, extension);
        }

        public TemporaryFile AddFolder()
        {
            return Add(TemporaryType.Folder, null, _defaultFolderNamePrefix, null);
        }

        public TemporaryFile AddFolder(string namePrefix)
        {
            return Add(TemporaryType.Folder, null, namePrefix, null);
        }

        public TemporaryFile Add(TemporaryType Type, TemporaryFile parentFolder, string namePrefix, string extension)
        {
            // The key from CreateKey is already below _newKey, so the base Add(TItem) leaves the
            // counter unchanged.
            TemporaryFile returnItem = CreateItem(CreateKey(), Type, parentFolder, namePrefix, extension);
            Add(returnItem);

            return returnItem;
        }

        /// <summary>
        /// Removing an entry also deletes its file or folder.
        /// </summary>
        public override bool Remove(TemporaryFile item)
        {
            // The item is disposed even when it is not in this collection; the base result tells
            // whether it was removed from the list.
            item.Dispose();
            return base.Remove(item);
        }

        protected override void Dispose(bool disposing)
        {
            // Each item deletes its file or folder when it is disposed.
            if (disposing && _items != null)
            {
                foreach (TemporaryFile item in _items) item.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Ignores args and always creates a File entry with the default file prefix.
        /// </summary>
        protected override object CreateItem(int key, ObjectCreateItemArgs args)
        {
            return CreateItem(key, TemporaryType.File, null, _defaultFileNamePrefix, null);
        }

        protected virtual TemporaryFile CreateItem(int key, TemporaryType Type, TemporaryFile parentFolder, string namePrefix, string extension)
        {
            // Passes this collection as the owner of the new entry.
            TemporaryFile returnItem = new TemporaryFile(this, key, Type, parentFolder, namePrefix, extension);
            return returnItem;
        }
    }
    #endregion
}
