/*
 * Compresses one file into a zip archive at a destination path, using the given compression level
 * and entry comment. If an IOException reaches the retry handler, it tries once more with "_Bis"
 * added to the destination name. Other failures, or a second IOException, show a message box and
 * return false. The outer finally closes the zip stream on every exit.
 */
using ICSharpCode.SharpZipLib.Zip;
using ICSharpCode.SharpZipLib.Zip.Compression;
using Microsoft.VisualBasic;
using System;
using System.IO;

namespace ZipFichier
{
    public static class ModuleZip
    {
        public static bool CompresseEnfichierZip(string strFichierACompresser, string FichierDestination, int levelCompression, string StrComment)
        {
            bool isSecondTry = false;
            // Declared outside the loop so that the outer finally can close it.
            ZipOutputStream s = null;

            try
            {
                // Runs at most twice: first with the given destination, then with the "_Bis" name.
                while (true)
                {
                    try
                    {
                        var FichiersACompresser = new[] { strFichierACompresser };
                        s = new ZipOutputStream(File.Create(FichierDestination));
                        s.SetLevel(levelCompression);

                        foreach (var nomFichier in FichiersACompresser)
                        {
                            // A null path leaves the archive with no entries, and the method still
                            // returns true.
                            if (nomFichier == null)
                                break;
                            // Opening the source is outside the inner try, so an IOException here
                            // (such as a missing file) goes to the "_Bis" retry.
                            var io = File.OpenRead(nomFichier);
                            try
                            {
                                var data = new byte[(int)io.Length];
                                var finfo = new FileInfo(nomFichier);
                                io.Read(data, 0, data.Length);
                                // The entry stores only the file name, without its directory.
                                var entry = new ZipEntry(finfo.Name);
                                entry.Comment = StrComment;
                                entry.DateTime = DateTime.Now;
                                entry.Size = io.Length;
                                s.PutNextEntry(entry);
                                s.Write(data, 0, data.Length);
                                ICSharpCode.SharpZipLib.Core.StreamUtils.Copy(io, s, new byte[4096]);
                            }
                            catch (Exception ex)
                            {
                                // An error while writing this entry returns false without trying
                                // the "_Bis" name.
                                Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical, "CompresseEnfichierZip");
                                return false;
                            }
                            finally
                            {
                                io.Close();
                            }
                        }
                        // Finish runs before true is returned.
                        s.Finish();
                        return true;
                    }
                    catch (IOException ex)
                    {
                        if (isSecondTry == true)
                        {
                            Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical, "CompresseEnfichierZip");
                            return false;
                        }
                        var FichierInfo = new FileInfo(FichierDestination);
                        // For example, C:\out\data.zip becomes C:\out\data_Bis.zip.
                        FichierDestination = Path.Combine(FichierInfo.DirectoryName, Path.GetFileNameWithoutExtension(FichierInfo.Name) + "_Bis" + FichierInfo.Extension);
                        isSecondTry = true;
                    }
                    catch (Exception ex)
                    {
                        Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical, "CompresseEnfichierZip");
                        return false;
                    }
                }
            }
            finally
            {
                if (s != null)
                    s.Close();
            }
        }
    }
}
