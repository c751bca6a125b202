/*
 * Forwards each callback of the ZTVXSuite IUnGZipXEvents interface to the AxUnGZipX object given
 * at construction. Each method packs its arguments into an event-args object and passes it to the
 * parent's matching Raise method, with the parent as sender. Where the callback has ref
 * parameters, the handler can change fields on the args object, and those fields are copied back
 * after the Raise call returns. This is how the caller learns the handler's decision. The file
 * also defines the args class for the exclude-file callback.
 */
using System;
using ZTVXSuite;

namespace AxZTVXSuite
{
    /// <summary>
    /// Args for the exclude-file callback, holding only the name it was called with; the field is
    /// public so handlers read it directly.
    /// </summary>
    public class IUnGZipXEvents_OnExcludeFileEvent
    {

        public string fileName;

        public IUnGZipXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }

    }
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so COM reaches this
    /// object only through IUnGZipXEvents.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnGZipXEventMulticaster : ZTVXSuite.IUnGZipXEvents
    {
        
        /// <summary>
        /// Receives every event. It is not checked for null, so a null parent makes each callback
        /// throw NullReferenceException.
        /// </summary>
        private AxUnGZipX parent;

    
        public AxUnGZipXEventMulticaster (AxUnGZipX parent)
        {
            this.parent = parent;
        }
    
        public virtual void OnActivate()
        {
            // Activation carries no data, so an empty EventArgs is enough.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }
        
        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }
        
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            AxZTVXSuite.IUnGZipXEvents_OnProgressEvent e = new AxZTVXSuite.IUnGZipXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            AxZTVXSuite.IUnGZipXEvents_OnBeginEvent e = new AxZTVXSuite.IUnGZipXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // The copy-back must follow the Raise call: if extract comes in true and a handler
            // sets e.extract to false, the caller receives false.
            extract = e.extract;
        }
        
        public virtual void OnChangeArchive(string archiveName, int arcType)
        {
            AxZTVXSuite.IUnGZipXEvents_OnChangeArchiveEvent e = new AxZTVXSuite.IUnGZipXEvents_OnChangeArchiveEvent(archiveName, arcType);
            parent.RaiseOnOnChangeArchive(parent, e);
        }
        
        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            AxZTVXSuite.IUnGZipXEvents_OnEndEvent e = new AxZTVXSuite.IUnGZipXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            AxZTVXSuite.IUnGZipXEvents_OnErrorEvent e = new AxZTVXSuite.IUnGZipXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            AxZTVXSuite.IUnGZipXEvents_OnFileExistsEvent e = new AxZTVXSuite.IUnGZipXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Only the new name and the overwrite mode go back to the caller; fSize and fDate are
            // input only.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        public virtual void OnNestedTarFile(string fileName, ref bool doUnTar)
        {
            AxZTVXSuite.IUnGZipXEvents_OnNestedTarFileEvent e = new AxZTVXSuite.IUnGZipXEvents_OnNestedTarFileEvent(fileName, doUnTar);
            parent.RaiseOnOnNestedTarFile(parent, e);
            // Returns the handler's choice on whether the nested tar is unpacked.
            doUnTar = e.doUnTar;
        }
        
        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            AxZTVXSuite.IUnGZipXEvents_OnRenameFileEvent e = new AxZTVXSuite.IUnGZipXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // Unchanged unless a handler assigns e.newFileName.
            newFileName = e.newFileName;
        }
        
        public virtual void OnElapsedTime(float elapsedTime)
        {
            AxZTVXSuite.IUnGZipXEvents_OnElapsedTimeEvent e = new AxZTVXSuite.IUnGZipXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            // No ref parameters, so nothing is copied back.
            AxZTVXSuite.IUnGZipXEvents_OnExcludeFileEvent e = new AxZTVXSuite.IUnGZipXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
