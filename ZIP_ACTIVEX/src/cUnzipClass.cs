/*
 * Extracts every entry of a zip archive into a folder with SharpZipLib, raising Cancel before each
 * entry and ZipProgress after each file and at the end. Paths are resolved with
 * cZipClass.FullPath, and the latest progress text is kept for GetLastMessage. Failures,
 * cancellation included, become a progress message and a 0 result instead of an exception.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.IO;
	using System.Runtime.InteropServices;
	using ICSharpCode.SharpZipLib.Zip;

	[TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("ZIP_ACTIVEX.__cUnzip\0\0"), ClassInterface(ClassInterfaceType.None)]
	[Guid("5959491C-50E6-45C9-8B1C-E8EE6D9FD591")]
	public class cUnzipClass : _cUnzip, cUnzip, __cUnzip_Event
	{
		/// <summary>
		/// Latest ZipProgress text; emptied by Init and DeInit.
		/// </summary>
		private string m_sLastMessage = "";

		public virtual event __cUnzip_CancelEventHandler Cancel;

		public virtual event __cUnzip_ZipProgressEventHandler ZipProgress;

		public virtual string ZipFileName { get; set; }

		public virtual string ExtractDir { get; set; }

		public virtual bool HonorDirectories { get; set; }

		[DispId(1610809362)]
		public virtual int Unzip([In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sZipFileName, [In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sExtractDir)
		{
			if (!string.IsNullOrEmpty(sZipFileName))
			{
				ZipFileName = sZipFileName;
			}
			if (!string.IsNullOrEmpty(sExtractDir))
			{
				ExtractDir = sExtractDir;
			}
			try
			{
				int count = 0;
				string extractDir = cZipClass.FullPath(ExtractDir);
				using (ZipFile zipFile = new ZipFile(cZipClass.FullPath(ZipFileName)))
				{
					foreach (ZipEntry entry in zipFile)
					{
						// Cancelling stops before this entry; files already extracted stay on
						// disk.
						if (Cancelled("Extracting " + entry.Name))
						{
							throw new OperationCanceledException("Extracting cancelled.");
						}
						// With HonorDirectories false only the last name segment is kept: entry
						// docs/a.txt goes to ExtractDir\a.txt, a later a.txt from another folder
						// overwrites it, and directory entry docs/ maps to ExtractDir itself.
						string target = Path.Combine(extractDir, HonorDirectories ? entry.Name : Path.GetFileName(entry.Name));
						if (entry.IsDirectory)
						{
							Directory.CreateDirectory(target);
							continue;
						}
						using (Stream zipStream = zipFile.GetInputStream(entry))
						{
							// Parent folders are created first, since a file entry may name
							// folders that have no entry of their own.
							Directory.CreateDirectory(Path.GetDirectoryName(target));
							using (FileStream fileStream = File.Create(target))
							{
								zipStream.CopyTo(fileStream);
							}
						}
						// Only files are counted; directory entries are not.
						count++;
						OnZipProgress(target + " extracted.");
					}
				}
				OnZipProgress(count + " files extracted.");
				return 1;
			}
			catch (Exception ex)
			{
				OnZipProgress(ex.Message);
				return 0;
			}
		}

		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(1610809364)]
		public virtual string GetLastMessage()
		{
			return m_sLastMessage;
		}

		[DispId(1610809365)]
		public virtual int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey)
		{
			return DeInit();
		}

		[DispId(1610809366)]
		public virtual int DeInit()
		{
			m_sLastMessage = "";
			return 1;
		}

		private bool Cancelled(string sMsg)
		{
			bool bCancel = false;
			Cancel?.Invoke(sMsg, ref bCancel);
			return bCancel;
		}

		private void OnZipProgress(string sMessage)
		{
			m_sLastMessage = sMessage;
			ZipProgress?.Invoke(sMessage);
		}
	}
}
