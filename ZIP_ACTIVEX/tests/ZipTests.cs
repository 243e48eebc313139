/*
 * Runs xUnit tests of the cZip and cUnzip COM objects, each against a fresh temporary folder. The
 * constructor writes three small text files and Dispose deletes the folder. NewZip sets up a
 * zipper whose ZipProgress messages collect in m_aMessages. Each test checks Success,
 * FilesZipCount, return values or messages, and reads archives back with SharpZipLib.
 */
namespace ZIP_ACTIVEX.Tests
{
	using System;
	using System.Collections.Generic;
	using System.IO;
	using System.Linq;
	using ICSharpCode.SharpZipLib.Zip;
	using Xunit;

	public class ZipTests : IDisposable
	{
		/// <summary>
		/// A new GUID per test instance keeps tests from seeing one another's files.
		/// </summary>
		private readonly string m_sFolder = Path.Combine(Path.GetTempPath(), "zipax-" + Guid.NewGuid().ToString("N"));
		private readonly List<string> m_aMessages = new List<string>();

		public ZipTests()
		{
			Write("files/a.txt", "alpha");
			Write("files/b.txt", "beta");
			Write("files/sub/c.txt", "gamma");
		}

		public void Dispose()
		{
			Directory.Delete(m_sFolder, true);
		}

		private string Write(string sName, string sText)
		{
			string path = Path.Combine(m_sFolder, sName);
			Directory.CreateDirectory(Path.GetDirectoryName(path));
			File.WriteAllText(path, sText);
			return path;
		}

		private cZip NewZip(string sDestination, string sBasePath, bool bFolders)
		{
			cZip zip = new cZip();
			zip.Init("Trial Mode.");
			// Every progress message is appended, so tests can check the last one or the total
			// count.
			zip.ZipProgress += m_aMessages.Add;
			zip.DestinationZipFile = sDestination;
			zip.BasePath = sBasePath;
			zip.IncludeSystemHiddenFiles = true;
			// Both flags follow bFolders: true keeps subfolder paths and descends into sub, false
			// stores bare names.
			zip.StoreFolders = bFolders;
			zip.RecurseDirs = bFolders;
			return zip;
		}

		/// <summary>
		/// Sorted so comparisons do not depend on the order entries were written.
		/// </summary>
		private static string[] Names(string sZipFile)
		{
			using (ZipFile zipFile = new ZipFile(sZipFile))
			{
				return zipFile.Cast<ZipEntry>().Select(e => e.Name).OrderBy(n => n).ToArray();
			}
		}

		/// <summary>
		/// With folders off, sub/c.txt is stored as plain c.txt; AddFileToZip returns how many
		/// specs are listed, 2 after the second call.
		/// </summary>
		[Fact]
		public void ZipFilesStoresListedNamesBareWithCommentAndPassword()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), false);
			zip.AddTextComment = true;
			zip.ZipComment = "a comment";
			zip.Encrypt = true;
			zip.ZipPassword = "secret";
			zip.AddFileToZip("a.txt");
			Assert.Equal(2, zip.AddFileToZip("sub/c.txt"));

			zip.Zip();

			Assert.True(zip.Success);
			Assert.Equal(2, zip.FilesZipCount);
			using (ZipFile zipFile = new ZipFile(destination) { Password = "secret" })
			{
				Assert.Equal("a comment", zipFile.ZipFileComment);
				Assert.Equal(new[] { "a.txt", "c.txt" }, zipFile.Cast<ZipEntry>().Select(e => e.Name).OrderBy(n => n));
				ZipEntry entry = zipFile.GetEntry("c.txt");
				Assert.True(entry.IsCrypted);
				Assert.Equal("gamma", new StreamReader(zipFile.GetInputStream(entry)).ReadToEnd());
			}
			Assert.Equal("2 files zipped.", m_aMessages.Last());
		}

		/// <summary>
		/// The destination already exists inside the folder being zipped, yet only the three text
		/// files end up in it, so the archive leaves itself out.
		/// </summary>
		[Fact]
		public void ZipFolderKeepsPathsAndLeavesOutTheArchiveItself()
		{
			string folder = Path.Combine(m_sFolder, "files");
			string destination = Write("files/results.zip", "an older archive");
			cZip zip = NewZip(folder + "\\results.zip", folder, true);
			zip.AddFileToZip("*.*");

			zip.Zip();

			Assert.True(zip.Success);
			Assert.Equal(3, zip.FilesZipCount);
			Assert.Equal(new[] { "a.txt", "b.txt", "sub/c.txt" }, Names(destination));
		}

		/// <summary>
		/// The test expects the dot-named file to be skipped once IncludeSystemHiddenFiles is
		/// false; with recursion off, sub/c.txt is not picked up either.
		/// </summary>
		[Fact]
		public void HiddenFilesAreZippedOnlyWhenIncluded()
		{
			Write("files/.hidden", "h");
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), false);
			zip.IncludeSystemHiddenFiles = false;
			zip.AddFileToZip("*");

			zip.Zip();

			Assert.Equal(new[] { "a.txt", "b.txt" }, Names(destination));
		}

		/// <summary>
		/// The spec list is cleared and refilled so Delete removes sub/c.txt and b.txt;
		/// FilesZipCount then counts the two removed entries.
		/// </summary>
		[Fact]
		public void DeleteRemovesTheEntriesTheSpecsName()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), true);
			zip.AddFileToZip("*.txt");
			zip.Zip();
			zip.ClearZipFiles();
			zip.AddFileToZip("sub\\c.txt");
			zip.AddFileToZip("b.*");

			zip.Delete();

			Assert.True(zip.Success);
			Assert.Equal(2, zip.FilesZipCount);
			Assert.Equal(new[] { "a.txt" }, Names(destination));
		}

		/// <summary>
		/// A missing base folder, a spec matching nothing, and Delete on an archive never created
		/// each leave Success false; together the three calls add exactly three messages.
		/// </summary>
		[Fact]
		public void FailuresSetNoSuccessAndSayWhy()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "missing"), false);
			zip.AddFileToZip("*.*");
			zip.Zip();
			Assert.False(zip.Success);
			Assert.Contains("missing", m_aMessages.Last());

			zip.BasePath = Path.Combine(m_sFolder, "files");
			zip.ClearZipFiles();
			zip.AddFileToZip("*.doc");
			zip.Zip();
			Assert.False(zip.Success);

			zip.Delete();
			Assert.False(zip.Success);
			Assert.Equal(0, zip.FilesZipCount);
			Assert.False(File.Exists(destination));
			Assert.Equal(3, m_aMessages.Count);
		}

		/// <summary>
		/// The handler answers no on its first ask and yes on its second; asked staying at 2 shows
		/// the work stops at once and no archive is written.
		/// </summary>
		[Fact]
		public void CancelStopsTheWork()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), true);
			List<string> asked = new List<string>();
			zip.Cancel += (string sMsg, ref bool bCancel) => { asked.Add(sMsg); bCancel = asked.Count == 2; };
			zip.AddFileToZip("*.*");

			zip.Zip();

			Assert.Equal(2, asked.Count);
			Assert.False(zip.Success);
			Assert.Equal(0, zip.FilesZipCount);
			Assert.False(File.Exists(destination));
		}

		[Fact]
		public void UnzipHonorsDirectoriesOrFlattens()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), true);
			zip.AddFileToZip("*.*");
			zip.Zip();
			cUnzip unzip = new cUnzip();
			unzip.Init("Trial Mode.");
			unzip.ZipProgress += m_aMessages.Add;
			unzip.ZipFileName = destination;
			unzip.ExtractDir = m_sFolder + "\\extract\\";
			unzip.HonorDirectories = true;

			// Null arguments fall back to ZipFileName and ExtractDir; C# lets COM calls omit ref,
			// so literals can be passed. Nonzero means success.
			Assert.NotEqual(0, unzip.Unzip(null, null));
			Assert.Equal("gamma", File.ReadAllText(Path.Combine(m_sFolder, "extract", "sub", "c.txt")));
			Assert.Equal("3 files extracted.", unzip.GetLastMessage());
			Assert.Equal(unzip.GetLastMessage(), m_aMessages.Last());

			unzip.HonorDirectories = false;
			string flat = Path.Combine(m_sFolder, "flat");
			string none = null;
			// A null file name still uses ZipFileName, while flat overrides ExtractDir.
			Assert.NotEqual(0, unzip.Unzip(ref none, ref flat));
			Assert.Equal(new[] { "a.txt", "b.txt", "c.txt" }, Directory.GetFiles(flat).Select(Path.GetFileName).OrderBy(n => n));
		}

		/// <summary>
		/// Unzip returns 0 for a missing archive, an encrypted archive with no password set, and a
		/// cancelled run, extracting nothing each time.
		/// </summary>
		[Fact]
		public void UnzipFailuresReturnZeroAndSayWhy()
		{
			string destination = Path.Combine(m_sFolder, "out.zip");
			cUnzip unzip = new cUnzip();
			unzip.Init("Trial Mode.");
			unzip.ZipProgress += m_aMessages.Add;
			string extractDir = Path.Combine(m_sFolder, "extract");
			Assert.Equal(0, unzip.Unzip(ref destination, ref extractDir));
			Assert.Single(m_aMessages);

			cZip zip = NewZip(destination, Path.Combine(m_sFolder, "files"), false);
			zip.Encrypt = true;
			zip.ZipPassword = "secret";
			zip.AddFileToZip("a.txt");
			zip.Zip();
			Assert.Equal(0, unzip.Unzip(ref destination, ref extractDir));
			Assert.False(File.Exists(Path.Combine(extractDir, "a.txt")));

			unzip.Cancel += (string sMsg, ref bool bCancel) => bCancel = true;
			// Rezipping without encryption leaves cancellation as the only cause of the last
			// failure.
			zip.Encrypt = false;
			zip.Zip();
			Assert.Equal(0, unzip.Unzip(ref destination, ref extractDir));
			Assert.False(File.Exists(Path.Combine(extractDir, "a.txt")));
			Assert.Equal(m_aMessages.Last(), unzip.GetLastMessage());
		}
	}
}
