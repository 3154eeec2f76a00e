/*
 * Kinds of temporary entry; TemporaryFiles creates File and Folder.
 */
using System.IO;

namespace Belsara.BaseCollections
{
    public enum TemporaryType
    {
        File,
        Folder,
        DrawingFile,
        Undefined
    }
}
