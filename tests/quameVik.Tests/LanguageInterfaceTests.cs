/*
 * Writes a temporary xx.ini into the Language folder beside the test binaries and switches
 * Folder.LangName to it. It then checks lookups through I18N, the LanguageInterface indexer and
 * the Localizated extension.
 */
using System;
using System.IO;
using quameVik.CoreFoundation;
using Xunit;

namespace quameVik.Tests
{
    public class LanguageInterfaceTests
    {
        [Fact]
        public void TextsComeFromTheChosenLanguageFile()
        {
            string folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language");
            Directory.CreateDirectory(folder);
            // The file has a ; note line and spaces around =, so parsing of both gets exercised.
            File.WriteAllLines(Path.Combine(folder, "xx.ini"), new[] { "; note", "[Language]", "Search=Find it", "Games_title = Play" });
            string before = Folder.LangName;
            try
            {
                Folder.LangName = "xx";
                Assert.Equal("Find it", I18N.GetString("Search"));
                Assert.Equal("Play", LanguageInterface.GetInstance()[LKS.Games_title]);
                // A key missing from the file comes back unchanged.
                Assert.Equal("Unknown key", "Unknown key".Localizated());
            }
            finally
            {
                // LangName is shared state, so it is restored even when an assertion fails.
                Folder.LangName = before;
            }
        }
    }
}
