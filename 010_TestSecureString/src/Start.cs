/*
 * Builds a secure string by appending and editing characters, copies it into unmanaged Unicode
 * memory, reads it back as a managed string, then zeroes and frees that buffer. It then prompts
 * for credentials and handles the entered password the same way, printing it to the console.
 */
using System;
using System.Runtime.InteropServices;
using NCrypto.Security.Cryptography;

namespace TestSecureString
{
    /// <summary>
    /// Tests the SecureString class.
    /// </summary>
    class Start
    {
        [STAThread()]
        static void Main(string[] args)
        {
            SecureString s = new SecureString();
            s.AppendChar('A');
            s.AppendChar('b');
            s.AppendChar('C');
            s.AppendChar('d');
            s.InsertAt(1, 'Z');
            s.RemoveAt(2);
            s.SetAt(3, 'L');

            // Convert to unmanaged Unicode string.
            IntPtr ptr = SecureString.SecureStringToGlobalAllocUni(s);

            // Convert back to .NET string.
            string str = Marshal.PtrToStringUni(ptr);

            // Zero and free unmanaged Unicode string.
            SecureString.ZeroFreeGlobalAllocUni(ptr);

            // The credential is disposed when this block ends, including after the early return
            // below.
            using (SecureCredential c = UICredentialsHelper.PromptForSecureCredentials("SecureCredentials", "Enter your credentials"))
            {
                // A null credential ends Main before the password is read.
                if (c == null)
                    return;

                IntPtr pwdPtr = SecureString.SecureStringToGlobalAllocUni(c.Password);
                try
                {
                    string pwd = Marshal.PtrToStringUni(pwdPtr);
                    Console.WriteLine("Pwd: {0}", pwd);
                }
                finally
                {
                    // Freeing in finally means the unmanaged copy is zeroed and released even if
                    // reading or printing throws.
                    SecureString.ZeroFreeGlobalAllocUni(pwdPtr);
                }
            }
        }
    }
}
