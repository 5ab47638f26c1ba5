/* Stand-in for HDDPhysic.dll, the Windows library that reads a hard disk's serial number, behind
 * the two Declares in 002_ObneDex/src/modHDiskInfo.vb. Built as libHDDPhysic.so, which Mono loads
 * for Lib "HDDPhysic.dll". It answers with this machine's own id (/etc/machine-id), so cSerialCode
 * gets a serial that stays the same on this machine. It grants nothing: the licence stage still
 * comes only from the stored manager code.
 *
 * The Declares pass their ByRef strings as ANSI, so each arrives as a pointer to a char buffer
 * pointer. */
#include <stdio.h>
#include <string.h>

/* The caller ignores the result; the stand-in needs no registration. */
int Init(char **sUser, char **sRegCode)
{
    return 0;
}

/* Writes the serial at the start of the caller's buffer (pre-sized to 1024 characters by
 * cSerialCode) and returns its length; 0 when there is none. The one "disk" here is the machine,
 * so diskIndex and InfoType change nothing. */
int GetPhysicInfo(short diskIndex, int InfoType, char **pHddInfo)
{
    const char *files[] = { "/etc/machine-id", "/var/lib/dbus/machine-id" };
    char serial[64] = "";
    for (int i = 0; i < 2 && serial[0] == '\0'; i++) {
        FILE *f = fopen(files[i], "r");
        if (f == NULL)
            continue;
        if (fgets(serial, sizeof serial, f) == NULL)
            serial[0] = '\0';
        fclose(f);
        serial[strcspn(serial, "\r\n")] = '\0';
    }
    size_t n = strlen(serial);
    memcpy(*pHddInfo, serial, n);
    return (int)n;
}
