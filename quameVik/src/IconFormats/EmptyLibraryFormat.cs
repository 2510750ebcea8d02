/*
 * Implements ILibraryFormat with no real work: every stream is reported as recognized, Load
 * returns null instead of a MultiIcon, and Save writes nothing to the output stream.
 */
using System.Collections.Generic;
using System.Drawing.IconLib;
using System.Drawing.IconLib.EncodingFormats;
using System.IO;

namespace IconFormats
{
    class EmptyLibraryFormat : ILibraryFormat
    {
        private static byte[] data;

        public bool IsRecognizedFormat(Stream stream)
        {
            return true;
        }

        public MultiIcon Load(Stream stream)
        {
            return null;
        }

        public void Save(MultiIcon multiIcon, Stream outStream)
        {

        }

        private string JoinNames(List<string> names)
        {
            return null;
        }

    }
}
