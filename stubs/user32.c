/* Stand-in for the Windows user32 window-menu functions that frmStatus calls (GetSystemMenu,
 * GetMenuItemCount, RemoveMenu, DrawMenuBar), built as libuser32.so. Here the window menu
 * belongs to the desktop, not to the program: there is no menu to hand out, it has no items,
 * and removing or redrawing does nothing, so frmStatus goes on. */
void *GetSystemMenu(void *window, int revert) { (void)window; (void)revert; return 0; }
int GetMenuItemCount(void *menu) { (void)menu; return 0; }
int RemoveMenu(void *menu, int position, int flags) { (void)menu; (void)position; (void)flags; return 0; }
void *DrawMenuBar(void *window) { (void)window; return (void *)1; }
