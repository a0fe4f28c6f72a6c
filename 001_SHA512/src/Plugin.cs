/*
 * Computes a SHA-512 digest of a file's bytes and stores it as lowercase hex under the "SHA512"
 * key of a caller-supplied dictionary. GetMetadata delegates to GenerateHash, which streams the
 * file and returns an empty string on any failure.
 */
using CD_Archiver.Interfaces;
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace SHA512
{
    public class Plugin : IPlugin
    {
        public Dictionary<string, string> GetMetadata(string file, Dictionary<string, string> result)
        {
            // Overwrites any earlier SHA512 entry and returns the same dictionary it was given.
            result["SHA512"] = GenerateHash(file);
            return result;
        }

        public string Filter { get { return "*.*"; } }

        public string GenerateHash(string file)
        {
            Stream stream = null;
            try
            {
                var generator = new SHA512Managed();

                stream = new FileStream(file, FileMode.Open, FileAccess.Read);
                byte[] generatedHash = generator.ComputeHash(stream);
                StringBuilder sb = new StringBuilder();

                for (int i = 0; i < generatedHash.Length; i++)
                {
                    // Two lowercase hex digits per byte, so 64 bytes give 128 characters; byte 10
                    // becomes "0a".
                    sb.Append(generatedHash[i].ToString("x2"));
                }

                return sb.ToString();
            }
            catch (Exception)
            {
                // A missing or unreadable file stores an empty hash rather than throwing.
                return string.Empty;
            }
            finally
            {
                // A read that fails partway closes the file as well.
                if (stream != null) stream.Close();
            }
        }
    }
}
