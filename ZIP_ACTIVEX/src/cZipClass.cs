/*
 * Builds a zip archive from queued file specs, or removes entries matching those specs from an
 * existing archive, using SharpZipLib. AddFileToZip only records spec strings; Zip and Delete
 * resolve them against BasePath on each run, Zip through directory searches and Delete through
 * regular expressions over entry names. Both reset Success and FilesZipCount first, ask Cancel
 * before each file or entry, raise ZipProgress after each one and at the end, and catch every
 * exception, turning it into a final progress message.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Collections.Generic;
	using System.IO;
	using System.Runtime.InteropServices;
	using System.Text.RegularExpressions;
	using ICSharpCode.SharpZipLib.Zip;

	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("5A29B683-A35A-47EB-9F46-14E2786C3C35"), ComSourceInterfaces("ZIP_ACTIVEX.__cZip\0\0"), ClassInterface(ClassInterfaceType.None)]
	public class cZipClass : _cZip, cZip, __cZip_Event
	{
		/// <summary>
		/// Spec strings in the order added; kept until ClearZipFiles, Init or DeInit.
		/// </summary>
		private readonly List<string> m_aFileSpecs = new List<string>();

		public virtual event __cZip_CancelEventHandler Cancel;

		public virtual event __cZip_ZipProgressEventHandler ZipProgress;

		public virtual string DestinationZipFile { get; set; }

		public virtual bool AddTextComment { get; set; }

		public virtual string ZipComment { get; set; }

		public virtual bool Encrypt { get; set; }

		public virtual string ZipPassword { get; set; }

		public virtual string BasePath { get; set; }

		public virtual bool IncludeSystemHiddenFiles { get; set; }

		public virtual bool StoreFolders { get; set; }

		public virtual bool RecurseDirs { get; set; }

		public virtual bool Success { get; private set; }

		public virtual int FilesZipCount { get; private set; }

		[DispId(1610809368)]
		public virtual void ClearZipFiles()
		{
			m_aFileSpecs.Clear();
		}

		[DispId(1610809369)]
		public virtual int AddFileToZip([In][MarshalAs(UnmanagedType.BStr)] string sSpec)
		{
			// Specs are not checked or deduplicated here; FindFiles drops files found twice.
			m_aFileSpecs.Add(sSpec);
			return m_aFileSpecs.Count;
		}

		[DispId(1610809370)]
		public virtual void Zip()
		{
			Success = false;
			FilesZipCount = 0;
			string zipFileName = null;
			bool created = false;
			try
			{
				zipFileName = FullPath(DestinationZipFile);
				// Files are gathered before the archive is created, so when nothing matches no
				// destination file is made and an existing one is left as it was.
				List<string> files = FindFiles(zipFileName);
				ZipEntryFactory entryFactory = new ZipEntryFactory { NameTransform = new ZipNameTransform(FullPath(BasePath)) };
				using (ZipOutputStream zipStream = new ZipOutputStream(File.Create(zipFileName)))
				{
					// From here the destination holds a partial archive, which the catch deletes
					// on failure.
					created = true;
					if (AddTextComment)
					{
						zipStream.SetComment(ZipComment);
					}
					if (Encrypt)
					{
						zipStream.Password = ZipPassword;
					}
					foreach (string file in files)
					{
						// StoreFolders keeps the path relative to BasePath, so with BasePath
						// C:\data the file C:\data\sub\a.txt is stored as sub/a.txt; otherwise
						// only a.txt is stored.
						ZipEntry entry = entryFactory.MakeFileEntry(file, StoreFolders ? file : Path.GetFileName(file), true);
						// Cancelling aborts the whole archive, since the catch deletes the partly
						// written file.
						if (Cancelled("Adding " + entry.Name))
						{
							throw new OperationCanceledException("Zipping cancelled.");
						}
						zipStream.PutNextEntry(entry);
						using (FileStream fileStream = File.OpenRead(file))
						{
							fileStream.CopyTo(zipStream);
						}
						FilesZipCount++;
						OnZipProgress(entry.Name + " added.");
					}
				}
				// Set only after the using block has disposed the stream, which writes the
				// archive's closing records.
				Success = true;
				OnZipProgress(FilesZipCount + " files zipped.");
			}
			catch (Exception ex)
			{
				// A failed run reports zero files even if some were added; Success stays false.
				FilesZipCount = 0;
				if (created)
				{
					File.Delete(zipFileName);
				}
				OnZipProgress(ex.Message);
			}
		}

		[DispId(1610809371)]
		public virtual void Delete()
		{
			Success = false;
			FilesZipCount = 0;
			try
			{
				int count = 0;
				using (ZipFile zipFile = new ZipFile(FullPath(DestinationZipFile)))
				{
					// Deletions are queued and only written by CommitUpdate, so a cancel or the
					// no-match exception leaves the archive unchanged, though removed messages may
					// already have been raised.
					zipFile.BeginUpdate();
					foreach (ZipEntry entry in zipFile)
					{
						if (!Matches(entry.Name))
						{
							continue;
						}
						if (Cancelled("Removing " + entry.Name))
						{
							throw new OperationCanceledException("Deleting cancelled.");
						}
						zipFile.Delete(entry);
						count++;
						OnZipProgress(entry.Name + " removed.");
					}
					if (count == 0)
					{
						throw new FileNotFoundException("No entries match the file specs.");
					}
					zipFile.CommitUpdate();
				}
				// For Delete, FilesZipCount holds the number of entries removed.
				FilesZipCount = count;
				Success = true;
				OnZipProgress(count + " files deleted.");
			}
			catch (Exception ex)
			{
				OnZipProgress(ex.Message);
			}
		}

		[DispId(1610809373)]
		public virtual int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey)
		{
			// sKey is ignored; Init only resets state as DeInit does.
			return DeInit();
		}

		[DispId(1610809374)]
		public virtual int DeInit()
		{
			m_aFileSpecs.Clear();
			Success = false;
			FilesZipCount = 0;
			return 1;
		}

		// Paths come from Windows callers: a backslash is a folder separator wherever this runs.
		internal static string FullPath(string sPath)
		{
			// Null means the current directory; with current directory C:\work, out\a.zip gives
			// C:\work\out\a.zip, while an absolute path is only normalized.
			return Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, (sPath ?? "").Replace('\\', Path.DirectorySeparatorChar)));
		}

		// A spec is a file name or pattern relative to BasePath, or a full path.
		private string SpecPath(string sSpec)
		{
			// A null BasePath means the current directory.
			return Path.Combine(FullPath(BasePath), sSpec.Replace('\\', Path.DirectorySeparatorChar));
		}

		private List<string> FindFiles(string zipFileName)
		{
			List<string> files = new List<string>();
			foreach (string spec in m_aFileSpecs)
			{
				string specPath = SpecPath(spec);
				// The spec's folder is searched with its file-name part as the pattern: spec
				// sub\*.txt under BasePath C:\data searches C:\data\sub for *.txt, and RecurseDirs
				// extends the search into subfolders.
				foreach (string file in Directory.GetFiles(FullPath(Path.GetDirectoryName(specPath)), Path.GetFileName(specPath), RecurseDirs ? SearchOption.AllDirectories : SearchOption.TopDirectoryOnly))
				{
					// Skips the destination archive itself, files already found through an earlier
					// spec, and hidden or system files unless IncludeSystemHiddenFiles is set.
					if (file != zipFileName && !files.Contains(file) && (IncludeSystemHiddenFiles || (File.GetAttributes(file) & (FileAttributes.Hidden | FileAttributes.System)) == 0))
					{
						files.Add(file);
					}
				}
			}
			if (files.Count == 0)
			{
				// Throwing here makes Zip fail before it creates the archive.
				throw new FileNotFoundException("No files match the file specs.");
			}
			return files;
		}

		private bool Matches(string sEntryName)
		{
			// Entry names use '/' separators, so each spec is turned into a case-insensitive
			// pattern over such names.
			ZipNameTransform nameTransform = new ZipNameTransform(FullPath(BasePath));
			foreach (string spec in m_aFileSpecs)
			{
				string specPath = SpecPath(spec);
				// The spec's folder goes through the same name transform Zip uses, so it lines up
				// with stored entry names.
				string folder = nameTransform.TransformFile(FullPath(Path.GetDirectoryName(specPath)) + Path.DirectorySeparatorChar);
				// *.* becomes * so it also matches names without a dot, * matches any run of
				// characters other than '/', and ? one such character; *.txt becomes [^/]*\.txt.
				string pattern = Regex.Escape(Path.GetFileName(specPath)).Replace(@"\*\.\*", @"\*").Replace(@"\*", "[^/]*").Replace(@"\?", "[^/]");
				if (Regex.IsMatch(sEntryName, "^" + Regex.Escape(folder.Length > 0 ? folder + "/" : "") + (RecurseDirs ? "(.*/)?" : "") + pattern + "$", RegexOptions.IgnoreCase))
				{
					return true;
				}
			}
			return false;
		}

		private bool Cancelled(string sMsg)
		{
			// Each Cancel handler gets the same flag in turn, starting from false; its final value
			// decides.
			bool bCancel = false;
			Cancel?.Invoke(sMsg, ref bCancel);
			return bCancel;
		}

		private void OnZipProgress(string sMessage)
		{
			// No last message is kept here, unlike in cUnzipClass.
			ZipProgress?.Invoke(sMessage);
		}
	}
}
