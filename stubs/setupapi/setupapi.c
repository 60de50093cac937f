/*
 * Stand-in for Windows' SetupAPI device tree (setupapi.dll), for running the program under
 * Mono on Linux. It is not SetupAPI: it offers only the nine entry points that src/Form1.vb
 * declares by DllImport, with the rules their comments give, and answers from the device list
 * that the device stand-ins keep (the file named by STANDIN_DEVICES, one line per running device
 * stand-in: "<serial>\t<port>\t<model description>").
 *
 * Each listed device shows as three device nodes, as a USB serial adapter does on Windows:
 *   a USB hub           USB\ROOT_HUB30\4&1&<n>                  (no parent)
 *   its child, the USB device node
 *                       USB\VID_0403&PID_6015\<serial>
 *                       hardware IDs "USB\VID_0403&PID_6015&REV_0600", "USB\VID_0403&PID_6015"
 *                       bus-reported description (DEVPKEY_Device_BusReportedDeviceDesc)
 *                       = the model description
 *   and under that, the port node
 *                       FTDIBUS\VID_0403+PID_6015+<serial>\0000 (no child)
 *
 * Strings are UTF-16 (uint16_t, not wchar_t, which is 4 bytes here). Functions that return a
 * BOOL report their error through errno, which Mono reads after a SetLastError=True call and
 * hands back from Marshal.GetLastWin32Error; on success errno is set to 0. The CM_ functions
 * return a CONFIGRET code, 0 for success.
 *
 * Device-information-set handles are pointer-sized numbers above 4 GiB (HANDLE_BASE + 1, + 2,
 * ...), as the heap addresses that 64-bit Windows hands out are, so a caller that cuts one to 32
 * bits loses it. Device instance numbers (DevInst) are process-wide and stable: the n-th serial
 * number ever seen (from 0) gets 3n+1 (hub), 3n+2 (USB device), 3n+3 (port).
 *
 * The list is read afresh by each SetupDiGetClassDevsW, and the set keeps that snapshot. An
 * unset variable or a missing file means no devices; a file that cannot be read makes
 * SetupDiGetClassDevsW fail (INVALID_HANDLE_VALUE, ERROR_INVALID_DATA).
 *
 * Build: gcc -shared -fPIC -O2 -o libsetupapi.so setupapi.c, and the same file as libSetupapi.so
 * (a link or a copy: copies loaded side by side share the first one's state, see state_t).
 */

#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <link.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define EXPORT __attribute__((visibility("default")))

typedef int32_t BOOL;
typedef uint32_t DWORD;
typedef uint32_t ULONG;
typedef uint32_t DEVINST;
typedef uint32_t CONFIGRET;
typedef uint16_t WCHAR;

typedef struct {
    uint32_t Data1;
    uint16_t Data2;
    uint16_t Data3;
    uint8_t Data4[8];
} GUID;

typedef struct {
    DWORD cbSize;
    GUID ClassGuid;
    DWORD DevInst;
    uintptr_t Reserved;
} SP_DEVINFO_DATA;

typedef struct {
    GUID fmtid;
    ULONG pid;
} DEVPROPKEY;

/* Win32 error codes (reported through errno) */
#define ERROR_SUCCESS 0
#define ERROR_INVALID_HANDLE 6
#define ERROR_NOT_ENOUGH_MEMORY 8
#define ERROR_INVALID_DATA 13
#define ERROR_INVALID_PARAMETER 87
#define ERROR_INSUFFICIENT_BUFFER 122
#define ERROR_NO_MORE_ITEMS 259
#define ERROR_INVALID_FLAGS 1004
#define ERROR_NOT_FOUND 1168
#define ERROR_INVALID_USER_BUFFER 1784

/* CONFIGRET codes */
#define CR_SUCCESS 0x00
#define CR_INVALID_POINTER 0x03
#define CR_INVALID_FLAG 0x04
#define CR_INVALID_DEVNODE 0x05
#define CR_NO_SUCH_DEVNODE 0x0D
#define CR_BUFFER_SMALL 0x1A

#define DIGCF_DEFAULT 0x01
#define DIGCF_PRESENT 0x02
#define DIGCF_ALLCLASSES 0x04
#define DIGCF_PROFILE 0x08
#define DIGCF_DEVICEINTERFACE 0x10

#define SPDRP_HARDWAREID 0x01
#define REG_MULTI_SZ 7
#define DEVPROP_TYPE_STRING 0x12

#define INVALID_HANDLE_VALUE ((void *)(intptr_t)-1)
#define HANDLE_BASE ((uintptr_t)1 << 32)

/* {36FC9E60-C465-11CF-8056-444553540000}: the USB device setup class */
static const GUID GUID_DEVCLASS_USB = {0x36FC9E60, 0xC465, 0x11CF, {0x80, 0x56, 0x44, 0x45, 0x53, 0x54, 0x00, 0x00}};
/* {4D36E978-E325-11CE-BFC1-08002BE10318}: the Ports (COM & LPT) setup class */
static const GUID GUID_DEVCLASS_PORTS = {0x4D36E978, 0xE325, 0x11CE, {0xBF, 0xC1, 0x08, 0x00, 0x2B, 0xE1, 0x03, 0x18}};
/* DEVPKEY_Device_BusReportedDeviceDesc: {540B947E-8B40-45BC-A8A2-6A0B894CBDA2}, pid 4 */
static const DEVPROPKEY DEVPKEY_Device_BusReportedDeviceDesc = {
    {0x540B947E, 0x8B40, 0x45BC, {0xA8, 0xA2, 0x6A, 0x0B, 0x89, 0x4C, 0xBD, 0xA2}}, 4};

enum { NODE_HUB = 1, NODE_USB = 2, NODE_PORT = 3 };

/* One entry per serial number ever read from the device list, kept for the life of the process
 * so that DevInst numbers stay valid. */
typedef struct {
    char serial[128];
    char description[128];
} device_t;

typedef struct {
    int used;
    int count;
    DEVINST *nodes; /* the device nodes in this set, in enumeration order */
} devset_t;

/* All mutable state. The program loads this library under two names (libsetupapi.so and
 * libSetupapi.so, for its DllImports of "setupapi.dll" and "Setupapi.dll"); when those are two
 * copies of the file rather than one file and a link, each copy would have its own state and a
 * handle made by one copy would be unknown to the other. So every copy uses the state of the
 * first copy loaded in the process, found by the exported symbol standin_setupapi_state. */
typedef struct {
    pthread_mutex_t lock;
    device_t *devices;
    int ndevices, capdevices;
    devset_t *sets;
    int nsets;
} state_t;

EXPORT state_t standin_setupapi_state = {PTHREAD_MUTEX_INITIALIZER, NULL, 0, 0, NULL, 0};

static state_t *S;
static pthread_once_t S_once = PTHREAD_ONCE_INIT;

static int find_first_copy(struct dl_phdr_info *info, size_t size, void *data)
{
    (void)size;
    if (!info->dlpi_name || !*info->dlpi_name)
        return 0;
    void *h = dlopen(info->dlpi_name, RTLD_LAZY | RTLD_NOLOAD);
    if (!h)
        return 0;
    state_t *found = dlsym(h, "standin_setupapi_state");
    dlclose(h);
    if (!found)
        return 0;
    *(state_t **)data = found;
    return 1; /* objects come in load order, so this is the first copy */
}

static void find_state(void)
{
    int saved = errno;
    state_t *found = NULL;
    dl_iterate_phdr(find_first_copy, &found);
    S = found ? found : &standin_setupapi_state;
    errno = saved;
}

static void lock(void)
{
    pthread_once(&S_once, find_state);
    pthread_mutex_lock(&S->lock);
}

static void unlock(void) { pthread_mutex_unlock(&S->lock); }


/* ---- device list ---- */

static int find_or_add_device(const char *serial, const char *description)
{
    for (int i = 0; i < S->ndevices; i++) {
        if (strcmp(S->devices[i].serial, serial) == 0) {
            snprintf(S->devices[i].description, sizeof S->devices[i].description, "%s", description);
            return i;
        }
    }
    if (S->ndevices == S->capdevices) {
        int cap = S->capdevices ? S->capdevices * 2 : 8;
        device_t *d = realloc(S->devices, (size_t)cap * sizeof *d);
        if (!d)
            return -1;
        S->devices = d;
        S->capdevices = cap;
    }
    snprintf(S->devices[S->ndevices].serial, sizeof S->devices[S->ndevices].serial, "%s", serial);
    snprintf(S->devices[S->ndevices].description, sizeof S->devices[S->ndevices].description, "%s", description);
    return S->ndevices++;
}

/* Reads the device list. Fills present[] (indexes into devices[]) and returns how many, or -1
 * when the file exists but cannot be read. An unset variable or a missing file means no devices.
 * Lines without three tab-separated fields, or with a field too long to keep, are skipped.
 * Call with the lock held. */
static int read_device_list(int **present)
{
    *present = NULL;
    const char *path = getenv("STANDIN_DEVICES");
    if (!path || !*path)
        return 0;
    FILE *f = fopen(path, "r");
    if (!f)
        return errno == ENOENT ? 0 : -1;
    int n = 0, cap = 0;
    char line[1024];
    while (fgets(line, sizeof line, f)) {
        line[strcspn(line, "\r\n")] = 0;
        char *serial = line;
        char *tab1 = strchr(serial, '\t');
        if (!tab1)
            continue;
        *tab1 = 0;
        char *port = tab1 + 1;
        char *tab2 = strchr(port, '\t');
        if (!tab2)
            continue;
        *tab2 = 0;
        char *description = tab2 + 1;
        char *tab3 = strchr(description, '\t');
        if (tab3)
            *tab3 = 0;
        if (!*serial || !*port || strlen(serial) >= sizeof S->devices[0].serial ||
            strlen(description) >= sizeof S->devices[0].description)
            continue;
        int idx = find_or_add_device(serial, description);
        if (idx < 0)
            continue;
        int dup = 0;
        for (int i = 0; i < n; i++)
            if ((*present)[i] == idx)
                dup = 1;
        if (dup)
            continue;
        if (n == cap) {
            cap = cap ? cap * 2 : 8;
            int *p = realloc(*present, (size_t)cap * sizeof *p);
            if (!p)
                break;
            *present = p;
        }
        (*present)[n++] = idx;
    }
    int failed = ferror(f);
    fclose(f);
    if (failed) {
        free(*present);
        *present = NULL;
        return -1;
    }
    return n;
}

/* ---- device nodes ---- */

static int node_kind(DEVINST dn) { return (int)((dn - 1) % 3) + 1; }
static int node_device(DEVINST dn) { return (int)((dn - 1) / 3); }
static DEVINST make_node(int device, int kind) { return (DEVINST)(3 * device + kind); }

static int node_valid(DEVINST dn) { return dn >= 1 && node_device(dn) < S->ndevices; }

/* The device instance ID as UTF-8 (ASCII). */
static void node_id(DEVINST dn, char *out, size_t size)
{
    const device_t *d = &S->devices[node_device(dn)];
    switch (node_kind(dn)) {
    case NODE_HUB:
        snprintf(out, size, "USB\\ROOT_HUB30\\4&1&%d", node_device(dn));
        break;
    case NODE_USB:
        snprintf(out, size, "USB\\VID_0403&PID_6015\\%s", d->serial);
        break;
    default:
        snprintf(out, size, "FTDIBUS\\VID_0403+PID_6015+%s\\0000", d->serial);
        break;
    }
}

/* Hardware IDs as a multi-string: entries separated by '\0', ended by an extra '\0'.
 * Returns the length including the final '\0'. */
static size_t node_hardware_ids(DEVINST dn, char *out, size_t size)
{
    const char *ids[2];
    int n;
    switch (node_kind(dn)) {
    case NODE_HUB:
        ids[0] = "USB\\ROOT_HUB30";
        n = 1;
        break;
    case NODE_USB:
        ids[0] = "USB\\VID_0403&PID_6015&REV_0600";
        ids[1] = "USB\\VID_0403&PID_6015";
        n = 2;
        break;
    default:
        ids[0] = "FTDIBUS\\COMPORT&VID_0403&PID_6015";
        n = 1;
        break;
    }
    size_t len = 0;
    for (int i = 0; i < n; i++) {
        size_t l = strlen(ids[i]) + 1;
        if (len + l + 1 > size)
            break;
        memcpy(out + len, ids[i], l);
        len += l;
    }
    out[len++] = 0;
    return len;
}

/* Writes ASCII bytes as UTF-16LE into a byte buffer. */
static void put_utf16(uint8_t *dst, const char *src, size_t count)
{
    for (size_t i = 0; i < count; i++) {
        WCHAR c = (unsigned char)src[i];
        memcpy(dst + 2 * i, &c, sizeof c);
    }
}

/* ---- sets ---- */

static devset_t *get_set(void *handle)
{
    uintptr_t h = (uintptr_t)handle - HANDLE_BASE;
    if (h == 0 || h > (uintptr_t)S->nsets || !S->sets[h - 1].used)
        return NULL;
    return &S->sets[h - 1];
}

static int set_contains(const devset_t *s, DEVINST dn)
{
    for (int i = 0; i < s->count; i++)
        if (s->nodes[i] == dn)
            return 1;
    return 0;
}

static int guid_equal(const GUID *a, const GUID *b) { return memcmp(a, b, sizeof *a) == 0; }

static const GUID *node_class(DEVINST dn)
{
    return node_kind(dn) == NODE_PORT ? &GUID_DEVCLASS_PORTS : &GUID_DEVCLASS_USB;
}

/* Compares an optional UTF-16 enumerator name ("USB", "FTDIBUS") with the start of an ID. */
static int enumerator_matches(const WCHAR *enumerator, const char *id)
{
    size_t i = 0;
    for (; enumerator[i]; i++) {
        WCHAR c = enumerator[i];
        if (c >= 'a' && c <= 'z')
            c -= 32;
        if (c > 0x7F || (char)c != id[i])
            return 0;
    }
    return id[i] == '\\';
}

/* Checks the handle and the SP_DEVINFO_DATA passed with it. Returns 0 and sets errno on
 * failure. Call with the lock held. */
static int check_set_and_data(void *handle, const SP_DEVINFO_DATA *data, devset_t **out)
{
    devset_t *s = get_set(handle);
    if (!s) {
        errno = ERROR_INVALID_HANDLE;
        return 0;
    }
    if (!data || data->cbSize != sizeof(SP_DEVINFO_DATA)) {
        errno = ERROR_INVALID_USER_BUFFER;
        return 0;
    }
    if (!set_contains(s, data->DevInst)) {
        errno = ERROR_INVALID_PARAMETER;
        return 0;
    }
    *out = s;
    return 1;
}

/* ---- the nine entry points ---- */

/* Returns a new device information set with the present devices, or INVALID_HANDLE_VALUE. */
EXPORT void *SetupDiGetClassDevsW(const GUID *ClassGuid, const WCHAR *Enumerator, void *hwndParent, DWORD Flags)
{
    (void)hwndParent;
    if (Flags & DIGCF_DEVICEINTERFACE) {
        errno = ERROR_INVALID_FLAGS;
        return INVALID_HANDLE_VALUE;
    }
    if (!(Flags & DIGCF_ALLCLASSES) && !ClassGuid) {
        errno = ERROR_INVALID_PARAMETER;
        return INVALID_HANDLE_VALUE;
    }
    lock();
    int *present;
    int n = read_device_list(&present);
    if (n < 0) {
        unlock();
        errno = ERROR_INVALID_DATA;
        return INVALID_HANDLE_VALUE;
    }
    int slot = -1;
    for (int i = 0; i < S->nsets; i++)
        if (!S->sets[i].used) {
            slot = i;
            break;
        }
    if (slot < 0) {
        devset_t *p = realloc(S->sets, (size_t)(S->nsets + 1) * sizeof *p);
        if (!p) {
            free(present);
            unlock();
            errno = ERROR_NOT_ENOUGH_MEMORY;
            return INVALID_HANDLE_VALUE;
        }
        S->sets = p;
        slot = S->nsets++;
    }
    devset_t *s = &S->sets[slot];
    s->used = 1;
    s->count = 0;
    s->nodes = malloc((size_t)(3 * n + 1) * sizeof *s->nodes);
    if (!s->nodes) {
        s->used = 0;
        free(present);
        unlock();
        errno = ERROR_NOT_ENOUGH_MEMORY;
        return INVALID_HANDLE_VALUE;
    }
    for (int i = 0; i < n; i++) {
        for (int kind = NODE_HUB; kind <= NODE_PORT; kind++) {
            DEVINST dn = make_node(present[i], kind);
            if (!(Flags & DIGCF_ALLCLASSES) && !guid_equal(ClassGuid, node_class(dn)))
                continue;
            if (Enumerator && *Enumerator) {
                char id[256];
                node_id(dn, id, sizeof id);
                if (!enumerator_matches(Enumerator, id))
                    continue;
            }
            s->nodes[s->count++] = dn;
        }
    }
    free(present);
    unlock();
    errno = ERROR_SUCCESS;
    return (void *)(HANDLE_BASE + slot + 1);
}

/* Fills DeviceInfoData for member MemberIndex; False with ERROR_NO_MORE_ITEMS past the end. */
EXPORT BOOL SetupDiEnumDeviceInfo(void *DeviceInfoSet, DWORD MemberIndex, SP_DEVINFO_DATA *DeviceInfoData)
{
    lock();
    devset_t *s = get_set(DeviceInfoSet);
    int err = ERROR_SUCCESS;
    if (!s)
        err = ERROR_INVALID_HANDLE;
    else if (!DeviceInfoData || DeviceInfoData->cbSize != sizeof(SP_DEVINFO_DATA))
        err = ERROR_INVALID_USER_BUFFER;
    else if (MemberIndex >= (DWORD)s->count)
        err = ERROR_NO_MORE_ITEMS;
    else {
        DEVINST dn = s->nodes[MemberIndex];
        DeviceInfoData->ClassGuid = *node_class(dn);
        DeviceInfoData->DevInst = dn;
        DeviceInfoData->Reserved = 0;
    }
    unlock();
    errno = err;
    return err == ERROR_SUCCESS;
}

/* Only SPDRP_HARDWAREID (a REG_MULTI_SZ); sizes in bytes. */
EXPORT BOOL SetupDiGetDeviceRegistryPropertyW(void *DeviceInfoSet, SP_DEVINFO_DATA *DeviceInfoData, DWORD Property,
                                              DWORD *PropertyRegDataType, uint8_t *PropertyBuffer,
                                              DWORD PropertyBufferSize, DWORD *RequiredSize)
{
    lock();
    devset_t *s;
    if (!check_set_and_data(DeviceInfoSet, DeviceInfoData, &s)) {
        int err = errno;
        unlock();
        errno = err;
        return 0;
    }
    if (Property != SPDRP_HARDWAREID) {
        unlock();
        errno = ERROR_INVALID_DATA;
        return 0;
    }
    char ids[512];
    size_t len = node_hardware_ids(DeviceInfoData->DevInst, ids, sizeof ids);
    unlock();
    DWORD bytes = (DWORD)(len * 2);
    if (RequiredSize)
        *RequiredSize = bytes;
    if (PropertyRegDataType)
        *PropertyRegDataType = REG_MULTI_SZ;
    if (!PropertyBuffer || PropertyBufferSize < bytes) {
        errno = ERROR_INSUFFICIENT_BUFFER;
        return 0;
    }
    put_utf16(PropertyBuffer, ids, len);
    errno = ERROR_SUCCESS;
    return 1;
}

EXPORT CONFIGRET CM_Get_Parent(DEVINST *pdnDevInst, DEVINST dnDevInst, ULONG ulFlags)
{
    if (!pdnDevInst)
        return CR_INVALID_POINTER;
    *pdnDevInst = 0;
    if (ulFlags)
        return CR_INVALID_FLAG;
    lock();
    int valid = node_valid(dnDevInst);
    unlock();
    if (!valid)
        return CR_INVALID_DEVNODE;
    if (node_kind(dnDevInst) == NODE_HUB)
        return CR_NO_SUCH_DEVNODE;
    *pdnDevInst = dnDevInst - 1;
    return CR_SUCCESS;
}

/* Only the first child; each node here has at most one. */
EXPORT CONFIGRET CM_Get_Child(DEVINST *pdnDevInst, DEVINST dnDevInst, ULONG ulFlags)
{
    if (!pdnDevInst)
        return CR_INVALID_POINTER;
    *pdnDevInst = 0;
    if (ulFlags)
        return CR_INVALID_FLAG;
    lock();
    int valid = node_valid(dnDevInst);
    unlock();
    if (!valid)
        return CR_INVALID_DEVNODE;
    if (node_kind(dnDevInst) == NODE_PORT)
        return CR_NO_SUCH_DEVNODE;
    *pdnDevInst = dnDevInst + 1;
    return CR_SUCCESS;
}

/* The ID length in characters, without the terminating null. */
EXPORT CONFIGRET CM_Get_Device_ID_Size(ULONG *pulLen, DEVINST dnDevInst, ULONG ulFlags)
{
    if (!pulLen)
        return CR_INVALID_POINTER;
    *pulLen = 0;
    if (ulFlags)
        return CR_INVALID_FLAG;
    lock();
    if (!node_valid(dnDevInst)) {
        unlock();
        return CR_INVALID_DEVNODE;
    }
    char id[256];
    node_id(dnDevInst, id, sizeof id);
    unlock();
    *pulLen = (ULONG)strlen(id);
    return CR_SUCCESS;
}

/* BufferLen is in characters; the ID is written as null-terminated UTF-16. */
EXPORT CONFIGRET CM_Get_Device_IDW(DEVINST dnDevInst, uint8_t *Buffer, ULONG BufferLen, ULONG ulFlags)
{
    if (!Buffer)
        return CR_INVALID_POINTER;
    if (ulFlags)
        return CR_INVALID_FLAG;
    lock();
    if (!node_valid(dnDevInst)) {
        unlock();
        return CR_INVALID_DEVNODE;
    }
    char id[256];
    node_id(dnDevInst, id, sizeof id);
    unlock();
    size_t len = strlen(id);
    if (BufferLen < len + 1)
        return CR_BUFFER_SMALL;
    put_utf16(Buffer, id, len + 1);
    return CR_SUCCESS;
}

/* Only DEVPKEY_Device_BusReportedDeviceDesc, on the USB device node; sizes in bytes. */
EXPORT BOOL SetupDiGetDeviceProperty(void *DeviceInfoSet, SP_DEVINFO_DATA *DeviceInfoData, const DEVPROPKEY *PropertyKey,
                                     ULONG *PropertyType, uint8_t *PropertyBuffer, DWORD PropertyBufferSize,
                                     DWORD *RequiredSize, DWORD Flags)
{
    if (!PropertyKey || !PropertyType) {
        errno = ERROR_INVALID_PARAMETER;
        return 0;
    }
    if (Flags) {
        errno = ERROR_INVALID_FLAGS;
        return 0;
    }
    lock();
    devset_t *s;
    if (!check_set_and_data(DeviceInfoSet, DeviceInfoData, &s)) {
        int err = errno;
        unlock();
        errno = err;
        return 0;
    }
    DEVINST dn = DeviceInfoData->DevInst;
    if (!guid_equal(&PropertyKey->fmtid, &DEVPKEY_Device_BusReportedDeviceDesc.fmtid) ||
        PropertyKey->pid != DEVPKEY_Device_BusReportedDeviceDesc.pid || node_kind(dn) != NODE_USB) {
        unlock();
        errno = ERROR_NOT_FOUND;
        return 0;
    }
    char text[128];
    snprintf(text, sizeof text, "%s", S->devices[node_device(dn)].description);
    unlock();
    size_t len = strlen(text) + 1;
    DWORD bytes = (DWORD)(len * 2);
    *PropertyType = DEVPROP_TYPE_STRING;
    if (RequiredSize)
        *RequiredSize = bytes;
    if (!PropertyBuffer || PropertyBufferSize < bytes) {
        errno = ERROR_INSUFFICIENT_BUFFER;
        return 0;
    }
    put_utf16(PropertyBuffer, text, len);
    errno = ERROR_SUCCESS;
    return 1;
}

/* The same function under its wide name, which Mono looks for when ExactSpelling is off. */
EXPORT BOOL SetupDiGetDevicePropertyW(void *DeviceInfoSet, SP_DEVINFO_DATA *DeviceInfoData, const DEVPROPKEY *PropertyKey,
                                      ULONG *PropertyType, uint8_t *PropertyBuffer, DWORD PropertyBufferSize,
                                      DWORD *RequiredSize, DWORD Flags)
{
    return SetupDiGetDeviceProperty(DeviceInfoSet, DeviceInfoData, PropertyKey, PropertyType, PropertyBuffer,
                                    PropertyBufferSize, RequiredSize, Flags);
}

EXPORT BOOL SetupDiDestroyDeviceInfoList(void *DeviceInfoSet)
{
    lock();
    devset_t *s = get_set(DeviceInfoSet);
    if (!s) {
        unlock();
        errno = ERROR_INVALID_HANDLE;
        return 0;
    }
    free(s->nodes);
    s->nodes = NULL;
    s->count = 0;
    s->used = 0;
    unlock();
    errno = ERROR_SUCCESS;
    return 1;
}
