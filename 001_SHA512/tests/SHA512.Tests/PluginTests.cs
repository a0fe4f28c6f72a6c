/*
 * Checks that SHA512.Plugin.GetMetadata writes the file's lowercase hex SHA-512 into the caller's
 * dictionary under "SHA512" and returns that same object, and that an unreadable file gives an
 * empty value.
 */
using CD_Archiver.Interfaces;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Xunit;

public class PluginTests
{
    [Fact]
    public void GetMetadata_PutsTheFilesSha512IntoTheSameDictionary()
    {
        // A new GUID-named folder keeps runs apart, and the finally block removes it even when an
        // assertion fails.
        string folder = Path.Combine(Path.GetTempPath(), "SHA512.Tests." + Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(folder);
        try
        {
            string file = Path.Combine(folder, "abc.txt");
            byte[] bytes = Encoding.ASCII.GetBytes("abc");
            File.WriteAllBytes(file, bytes);
            string expected;
            // Two hex digits per byte turn the 64-byte hash into the 128 characters asserted
            // below.
            using (var sha = System.Security.Cryptography.SHA512.Create())
                expected = string.Concat(sha.ComputeHash(bytes).Select(b => b.ToString("x2")));

            IPlugin plugin = new SHA512.Plugin();
            // The preset "old" value shows that the plug-in overwrites an existing key.
            var passed = new Dictionary<string, string> { { "SHA512", "old" } };
            var returned = plugin.GetMetadata(file, passed);

            Assert.Same(passed, returned);
            Assert.Equal(expected, returned["SHA512"]);
            Assert.Equal(128, returned["SHA512"].Length);
            Assert.StartsWith("ddaf35a193617aba", returned["SHA512"]); // the known SHA-512 of "abc"
        }
        finally
        {
            Directory.Delete(folder, true);
        }
    }

    [Fact]
    public void GetMetadata_GivesAnEmptyValueForAFileThatCannotBeRead()
    {
        // The GUID folder is never created, so this path cannot exist.
        string missing = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "missing.txt");

        var result = new SHA512.Plugin().GetMetadata(missing, new Dictionary<string, string>());

        Assert.Equal("", result["SHA512"]);
    }
}
