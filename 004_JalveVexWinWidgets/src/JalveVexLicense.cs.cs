/*
 * At design time, hashes the lowercased assembly file name with SHA-1 and compares the result with
 * a 20-byte value read from a current-user registry key. A one-time trial dialog is shown unless
 * all 20 bytes match. A license object is returned in every case.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using Microsoft.Win32;

namespace JalveVex.Win.Widgets
{
	internal class JalveVexLicenseProvider: LicenseProvider
	{
		public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions)
		{
			if (context.UsageMode==LicenseUsageMode.Designtime)
			{
				bool isTrial=true;
				// Any failure here, such as a missing key or a value that is not a byte array,
				// leaves isTrial set.
				try
				{
					string name=Assembly.GetAssembly(type).GetName().Name.ToLower()+".dll";
					byte[] buffer=System.Text.Encoding.ASCII.GetBytes(name);
					SHA1 header=new SHA1CryptoServiceProvider();
					buffer=header.ComputeHash(buffer);
					RegistryKey key=Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\9Rays.Net");
					byte[] savedKey=(byte[])key.GetValue("Instrumentation Widgets 3.0");
					if (savedKey.Length==20)
					{
						int i=0;
						// i reaches 20 only when every byte of the hash matches the stored value.
						while (i<buffer.Length && i<savedKey.Length && buffer[i]==savedKey[i])
							i++;
						if (i==20)
							isTrial=false;
					}
				} catch{}
				if (isTrial)
					ShowSplash();
			}
			return new JalveVexLicense();
		}

		/// <summary>
		/// Static, so the dialog appears at most once per process, however many controls are
		/// licensed.
		/// </summary>
		private static bool splashShown=false;
		private void ShowSplash()
		{
			if (!splashShown)
			{
				splashShown=true;
				AboutForm.labelText="Trial version. Please register.";
				AboutForm dlg=new AboutForm();
				dlg.ShowDialog();
				dlg.Dispose();
			}
		}
	}
}
