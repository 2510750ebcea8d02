/*
 * Maps ItemPropId values to display labels, filled once in the static constructor and exposed as
 * one shared dictionary. Labels do not always repeat the enum names: IsDirectory becomes
 * "IsFolder", NumSubDirs becomes "Folders" and Prefix becomes "Path Prefix".
 */
using System;
using System.Collections.Generic;

namespace quameVik.CoreFoundation.SevenZip
{
    public class PropIdToName
    {
        /// <summary>
        /// Add throws on a duplicate key, so listing one id twice would make type initialization
        /// fail with a TypeInitializationException on first use of the class.
        /// </summary>
        private static Dictionary<ItemPropId, string> _propIdNames;

        /// <summary>
        /// The runtime runs a static constructor once, before the first access to PropIdNames, so
        /// the table is complete whenever it is read.
        /// </summary>
        static PropIdToName()
        {
            _propIdNames = new Dictionary<ItemPropId, string>();
            _propIdNames.Add(ItemPropId.Path, "Path");
            _propIdNames.Add(ItemPropId.Name, "Name");
            _propIdNames.Add(ItemPropId.IsDirectory, "IsFolder");
            _propIdNames.Add(ItemPropId.Size, "Size");
            _propIdNames.Add(ItemPropId.PackedSize, "Packed Size");
            _propIdNames.Add(ItemPropId.Attributes, "Attributes");
            _propIdNames.Add(ItemPropId.CreationTime, "Created");
            _propIdNames.Add(ItemPropId.LastAccessTime, "Accessed");
            _propIdNames.Add(ItemPropId.LastWriteTime, "Modified");
            _propIdNames.Add(ItemPropId.Solid, "Solid");
            _propIdNames.Add(ItemPropId.Commented, "Commented");
            _propIdNames.Add(ItemPropId.Encrypted, "Encrypted");
            _propIdNames.Add(ItemPropId.SplitBefore, "Split Before");
            _propIdNames.Add(ItemPropId.SplitAfter, "Split After");
            _propIdNames.Add(ItemPropId.DictionarySize, "Dictionary Size");
            _propIdNames.Add(ItemPropId.Crc, "CRC");
            _propIdNames.Add(ItemPropId.Type, "Type");
            _propIdNames.Add(ItemPropId.IsAnti, "Anti");
            _propIdNames.Add(ItemPropId.Method, "Method");
            _propIdNames.Add(ItemPropId.HostOS, "Host OS");
            _propIdNames.Add(ItemPropId.FileSystem, "File System");
            _propIdNames.Add(ItemPropId.User, "User");
            _propIdNames.Add(ItemPropId.Group, "Group");
            _propIdNames.Add(ItemPropId.Block, "Block");
            _propIdNames.Add(ItemPropId.Comment, "Comment");
            _propIdNames.Add(ItemPropId.Position, "Position");
            _propIdNames.Add(ItemPropId.Prefix, "Path Prefix");
            // Subdirectory and file counts get the short labels "Folders" and "Files", not the
            // enum names.
            _propIdNames.Add(ItemPropId.NumSubDirs, "Folders");
            _propIdNames.Add(ItemPropId.NumSubFiles, "Files");
            _propIdNames.Add(ItemPropId.UnpackVersion, "Version");
            _propIdNames.Add(ItemPropId.Volume, "Volume");
            _propIdNames.Add(ItemPropId.IsVolume, "Is Volume");
            _propIdNames.Add(ItemPropId.Offset, "Offset");
            _propIdNames.Add(ItemPropId.Links, "Links");
            _propIdNames.Add(ItemPropId.NumBlocks, "Blocks");
            _propIdNames.Add(ItemPropId.NumVolumes, "Volumes");
            _propIdNames.Add(ItemPropId.TimeType, "Time Type");
            _propIdNames.Add(ItemPropId.Bit64, "64-bit");
            _propIdNames.Add(ItemPropId.BigEndian, "Big Endian");
            _propIdNames.Add(ItemPropId.Cpu, "CPU");
            _propIdNames.Add(ItemPropId.PhysicalSize, "Physical Size");
            _propIdNames.Add(ItemPropId.HeadersSize, "Headers Size");
            _propIdNames.Add(ItemPropId.Checksum, "Checksum");
            _propIdNames.Add(ItemPropId.FreeSpace, "Free Space");
            _propIdNames.Add(ItemPropId.ClusterSize, "Cluster Size");
        }

        /// <summary>
        /// Every caller gets the same mutable instance, so a change made by one caller is seen by
        /// all; ids missing from the table make the indexer throw KeyNotFoundException, so
        /// TryGetValue suits ids that may be absent.
        /// </summary>
        public static Dictionary<ItemPropId, string> PropIdNames
        {
            get { return _propIdNames; }
        }
    }
}
