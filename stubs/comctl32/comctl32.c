/*
 * Stand-in for the Windows comctl32.dll, built as libcomctl32.so so that Mono finds it for
 * MyControls.NativeMethods' <DllImport("comctl32.dll")>. It holds the calls that
 * NativeMethods declares: InitCommonControls and the ImageList drag-image functions that
 * FightManager's frmCompetitors uses while a competitor is dragged. There is no Windows image
 * list to draw here, so each call does nothing and reports success; the drag and drop itself
 * is done by Windows Forms.
 */
typedef int BOOL;
typedef void *HANDLE;

void InitCommonControls(void) {}
BOOL ImageList_BeginDrag(HANDLE himlTrack, int iTrack, int dxHotspot, int dyHotspot) { (void)himlTrack; (void)iTrack; (void)dxHotspot; (void)dyHotspot; return 1; }
BOOL ImageList_DragEnter(HANDLE hwndLock, int x, int y) { (void)hwndLock; (void)x; (void)y; return 1; }
BOOL ImageList_DragLeave(HANDLE hwndLock) { (void)hwndLock; return 1; }
BOOL ImageList_DragMove(int x, int y) { (void)x; (void)y; return 1; }
BOOL ImageList_DragShowNolock(BOOL fShow) { (void)fShow; return 1; }
void ImageList_EndDrag(void) {}
