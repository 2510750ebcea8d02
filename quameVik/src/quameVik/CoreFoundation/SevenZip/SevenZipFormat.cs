/*
 * Creates 7-Zip archive handler objects through the CreateObject export of 7z.dll, looking up
 * class ids by format in dictionaries built on first access. In the tables shown only Cab is
 * registered, and its input and output entries hold the same class id. Output handlers are
 * requested by the interface id taken from IOutArchive's Guid attribute; input handlers by
 * Guids.IID_IInArchive. An unknown format raises ArgumentException, or InvalidOperationException
 * in the output-to-input overload.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace quameVik.CoreFoundation.SevenZip
{
    /// <summary>
    /// SevenZip的dll已经写好，支持C#封装调用
    /// </summary>
    public class SevenZipFormat
    {
        /// <summary>
        /// Create IOutArchive Object to archive your data
        /// </summary>
        /// <param name="format">7z, zip, etc</param>
        public static IOutArchive CreateOutArchive(OutArchiveFormat format)
        {
            System.Guid guid;
            // The lookup runs before the native call, so an unregistered format throws without
            // loading 7z.dll.
            if (!OutFormatGuids.TryGetValue(format, out guid))
                throw new System.ArgumentException("Cannot get Output Archive of Format : " + format.ToString());
            // This id tells 7z.dll which interface of the handler to return, so it has to match
            // the IOutArchive declaration.
            System.Guid IID_IOutArchive = typeof(IOutArchive).GUID;
            object result;
            CreateObject(ref guid, ref IID_IOutArchive, out result);
            return (IOutArchive)result;
        }

        /// <summary>
        /// Create IInArchive object to extract your data
        /// </summary>
        /// <param name="format">7z, zip, etc</param>
        public static IInArchive CreateInArchive(InArchiveFormat format)
        {
            System.Guid guid;
            if (!InFormatGuids.TryGetValue(format, out guid))
                throw new System.ArgumentException("Cannot get Input Archive of Format : " + format.ToString());
            // Goes through the helper below, which always asks for the IInArchive interface.
            return (IInArchive)CreateObject(guid);
        }

        /// <summary>
        /// Create IInArchive object to get informations from compressed files
        /// </summary>
        /// <param name="format">cab</param>
        public static IInArchive CreateInArchive(OutArchiveFormat format)
        {
            // Cab is the only output format with an input counterpart here, matching the one entry
            // in InForOutFormats.
            switch (format)
            {
                case OutArchiveFormat.Cab:
                    return CreateInArchive(InArchiveFormat.Cab);
                default:
                    throw new System.InvalidOperationException("Can't find appropriate input archive format.");

            }
        }

        /// <summary>
        /// Always requests the IInArchive interface id, so the object it returns is only meant for
        /// the IInArchive cast in CreateInArchive.
        /// </summary>
        private static object CreateObject(System.Guid clsid)
        {
            System.Guid IID_IInArchive = Guids.IID_IInArchive;
            object result;
            CreateObject(ref clsid, ref IID_IInArchive, out result);
            return result;
        }

        /// <summary>
        /// 7z.dll must be found by the normal DLL search when this is first called, otherwise a
        /// DllNotFoundException is thrown.
        /// </summary>
        [DllImport("7z.dll", EntryPoint = "CreateObject")]
        internal static extern int CreateObject(
            [In] ref System.Guid classID,
            [In] ref System.Guid interfaceID,
            [MarshalAs(UnmanagedType.Interface)] out object outObject);


        private static Dictionary<CompressionMethod, string> _methodNames;
        private static Dictionary<OutArchiveFormat, InArchiveFormat> _inForOut;
        private static Dictionary<OutArchiveFormat, Guid> _OutFormatGuids;
        private static Dictionary<InArchiveFormat, Guid> _InFormatGuids;


        /// <summary>
        /// Name test names of the methods.
        /// </summary>
        public static Dictionary<CompressionMethod, string> MethodNames
        {
            get
            {
                // Built on first access and the same instance reused after that; CreateObject
                // calls nothing here, only the lookups do.
                if (_methodNames == null)
                {
                    _methodNames = new Dictionary<CompressionMethod, string>();
                    _methodNames.Add(CompressionMethod.Copy, "Copy");
                    _methodNames.Add(CompressionMethod.Lzma, "LZMA");
                }
                return _methodNames;
            }
        }

        /// <summary>
        /// Maps an output format to the input format that reads the same archive type; only Cab is
        /// listed.
        /// </summary>
        public static Dictionary<OutArchiveFormat, InArchiveFormat> InForOutFormats
        {
            get
            {
                if (_inForOut == null)
                {
                    _inForOut = new Dictionary<OutArchiveFormat, InArchiveFormat>();
                    _inForOut.Add(OutArchiveFormat.Cab, InArchiveFormat.Cab);
                }
                return _inForOut;
            }
        }

        public static Dictionary<OutArchiveFormat, Guid> OutFormatGuids
        {
            get
            {
                if (_OutFormatGuids == null)
                {
                    _OutFormatGuids = new Dictionary<OutArchiveFormat, Guid>();
                    _OutFormatGuids.Add(OutArchiveFormat.Cab, Guids.CLSID_CFormatCab);
                }
                return _OutFormatGuids;
            }
        }

        public static Dictionary<InArchiveFormat, Guid> InFormatGuids
        {
            get
            {
                if (_InFormatGuids == null)
                {
                    _InFormatGuids = new Dictionary<InArchiveFormat, Guid>();
                    _InFormatGuids.Add(InArchiveFormat.Cab, Guids.CLSID_CFormatCab);
                }
                return _InFormatGuids;
            }
        }

        /// <summary>
        /// Same lookup as CreateInArchive but returns the class id without creating an object.
        /// </summary>
        public static Guid GetClassIdFromInFormat(InArchiveFormat format)
        {
            Guid guid;
            if (!InFormatGuids.TryGetValue(format, out guid))
                throw new ArgumentException("Cannot get Input Archive of Format : " + format.ToString());
            return guid;
        }

        /// <summary>
        /// Same lookup as CreateOutArchive but returns the class id without creating an object.
        /// </summary>
        public static Guid GetClassIdFromOutFormat(OutArchiveFormat format)
        {
            Guid guid;
            if (!OutFormatGuids.TryGetValue(format, out guid))
                throw new System.ArgumentException("Cannot get Output Archive of Format : " + format.ToString());
            return guid;
        }
    }
}
