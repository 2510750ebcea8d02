/*
 * Declares a hashing helper and a plain field holder for a multipart upload's key, bucket and
 * upload ID.
 */
using System.Runtime.CompilerServices;

namespace quameVik.Android
{
    public class AirS3Upload
    {
        public static string ComputeSHA256(byte[] arrBytes)
        {
            return null;
        }
    }

    public class S3MultplePartInitInfo
    {
        public string Key;
        public string Bucket;
        public string UploadID;
    }
}
