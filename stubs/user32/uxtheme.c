/* Stand-in: SetWindowTheme of "uxtheme.dll", which GalleNix's MXTreeView calls when its handle is created (the
   transfer wizard's scale tree), for Linux/Mono where no visual styles library exists: no theme is applied. */
int SetWindowTheme(void *window, const unsigned short *sub_app_name, const unsigned short *sub_id_list) { return 0; }
