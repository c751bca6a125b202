/*
 * Declares the dispatch-only callback interface that an event source calls on its sinks. It has
 * thirteen methods, each with a fixed DispId from 1 to 13 and each taking one string Source.
 * IZipRunXEvents_SinkHelper implements it and forwards each call to a delegate.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(14)))]
    [System.Runtime.InteropServices.GuidAttribute("6E72104D-603E-4B9E-B18F-7B3AB7000BBD")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IZipRunXEvents
    {
        [DispId(1)]
        void OnExtractActivate(string Source);
        
        [DispId(2)]
        void OnExtractDeactivate(string Source);
        
        [DispId(3)]
        void OnExtractBegin(string Source);
        
        [DispId(4)]
        void OnExtractEnd(string Source);
        
        [DispId(5)]
        void OnExtractFileExists(string Source);
        
        [DispId(6)]
        void OnNextVolume(string Source);
        
        [DispId(7)]
        void OnGetPassword(string Source);
        
        [DispId(8)]
        void OnActivate(string Source);
        
        [DispId(9)]
        void OnDeactivate(string Source);
        
        [DispId(10)]
        void OnError(string Source);
        
        [DispId(11)]
        void OnExtractProgress(string Source);
        
        [DispId(12)]
        void OnRemoveTempfile(string Source);
        
        [DispId(13)]
        void OnElapsedTime(string Source);
    }
}
