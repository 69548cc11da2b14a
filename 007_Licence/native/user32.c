/*
 * Remplaçant de GetKeyState (user32.dll, Windows) pour Mono sous X11 : rend l'état de verrouillage
 * de Verr. Maj. (VK_CAPITAL = 0x14) et de Verr. Num. (VK_NUMLOCK = 0x90) lu dans l'état XKB du serveur X.
 * Comme sous Windows, le bit de poids faible vaut 1 quand la touche est verrouillée ; les autres touches,
 * ou l'absence d'écran X, rendent 0.
 * Construction : gcc -shared -fPIC -o 007_Licence/native/bin/libuser32.so 007_Licence/native/user32.c -lX11
 */
#include <X11/Xlib.h>
#include <X11/XKBlib.h>

#define VK_CAPITAL 0x14
#define VK_NUMLOCK 0x90

static Display *g_Ecran = NULL;

short GetKeyState(int nVirtKey)
{
    XkbStateRec etat;
    unsigned int masque;

    if (nVirtKey != VK_CAPITAL && nVirtKey != VK_NUMLOCK)
        return 0;
    if (g_Ecran == NULL)
        g_Ecran = XOpenDisplay(NULL);
    if (g_Ecran == NULL)
        return 0;
    if (XkbGetState(g_Ecran, XkbUseCoreKbd, &etat) != Success)
        return 0;
    if (nVirtKey == VK_CAPITAL)
        masque = LockMask;
    else
        masque = XkbKeysymToModifiers(g_Ecran, 0xff7f /* XK_Num_Lock */);
    return (etat.locked_mods & masque) ? 1 : 0;
}
