/*
 * Stand-in for the terminal's ActiveX control, built as libole32.so: Mono creates a [ComImport]
 * class through CoCreateInstance in "ole32.dll". For the control's CLSID it makes an object with
 * IUnknown, the four IDispatch slots and the vtable of IBioBridgeSDKX in declared order. Only the
 * members the service and the tests call do work; every other slot answers E_NOTIMPL. It talks to the
 * terminal stand-in (terminal.py) in plain lines: it sends "VERSION" or "OPTION name" and reads the
 * answer back.
 */
#include <arpa/inet.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define S_OK 0
#define E_NOINTERFACE ((int32_t)0x80004002)
#define E_NOTIMPL ((int32_t)0x80004001)
#define E_POINTER ((int32_t)0x80004003)
#define REGDB_E_CLASSNOTREG ((int32_t)0x80040154)
#define SLOTS 32 /* 7 + the 25 members of IBioBridgeSDKX */

typedef uint16_t *BSTR;
typedef struct Control { void **vtbl; int refs; int sock; } Control;

static const unsigned char CLSID_Control[16] = {0x81,0x27,0x97,0x17,0x72,0x97,0xF7,0x44,0x92,0x55,0xE1,0xE7,0x04,0x18,0xDA,0x5C};
static const unsigned char IID_IUnknown[16] = {0,0,0,0,0,0,0,0,0xC0,0,0,0,0,0,0,0x46};
static const unsigned char IID_IDispatch[16] = {0x00,0x04,0x02,0,0,0,0,0,0xC0,0,0,0,0,0,0,0x46};
static const unsigned char IID_IBioBridgeSDKX[16] = {0x2B,0x0A,0x34,0xC1,0xBD,0xA7,0xE3,0x4D,0xB2,0x71,0x86,0xEF,0x3E,0xC9,0xC4,0x41};

static int32_t QueryInterface(Control *self, const void *iid, void **out)
{
	if (memcmp(iid, IID_IUnknown, 16) && memcmp(iid, IID_IDispatch, 16) && memcmp(iid, IID_IBioBridgeSDKX, 16)) {
		*out = NULL;
		return E_NOINTERFACE;
	}
	self->refs++;
	*out = self;
	return S_OK;
}

static uint32_t AddRef(Control *self) { return ++self->refs; }

static uint32_t Release(Control *self)
{
	if (--self->refs)
		return self->refs;
	if (self->sock >= 0)
		close(self->sock);
	free(self);
	return 0;
}

static int32_t NotImplemented(void) { return E_NOTIMPL; }

/* Connect_TCPIP(Model, DevNo, IP, Port, Password): 0 once the connection is open, 1 when not. */
static int32_t Connect_TCPIP(Control *self, BSTR model, int32_t devNo, BSTR ip, int32_t port, int32_t password, int32_t *result)
{
	char host[64] = "";
	struct sockaddr_in addr = {0};
	for (int i = 0; ip && ip[i] && i < 63; i++)
		host[i] = (char)ip[i];
	*result = 1;
	addr.sin_family = AF_INET;
	addr.sin_port = htons((uint16_t)port);
	if (inet_pton(AF_INET, host, &addr.sin_addr) != 1)
		return S_OK;
	int sock = socket(AF_INET, SOCK_STREAM, 0);
	if (connect(sock, (struct sockaddr *)&addr, sizeof addr)) {
		close(sock);
		return S_OK;
	}
	if (self->sock >= 0)
		close(self->sock);
	self->sock = sock;
	*result = 0;
	return S_OK;
}

static int32_t DisConnect(Control *self, int32_t *result)
{
	*result = self->sock >= 0 ? 0 : 1;
	if (self->sock >= 0)
		close(self->sock);
	self->sock = -1;
	return S_OK;
}

/* Sends one request line to the terminal and hands its answer line back as a BSTR: 0 when it came, 1 when not. */
static int32_t Ask(Control *self, const char *request, int length, BSTR *answer)
{
	char line[256];
	int n = 0;
	if (self->sock < 0 || write(self->sock, request, length) != length)
		return 1;
	while (n < (int)sizeof line - 1 && read(self->sock, line + n, 1) == 1 && line[n] != '\n')
		n++;
	if (n == 0 || line[n] != '\n')
		return 1;
	uint32_t *bstr = malloc(4 + 2 * (n + 1));
	bstr[0] = 2 * n;
	BSTR chars = (BSTR)(bstr + 1);
	for (int i = 0; i < n; i++)
		chars[i] = (unsigned char)line[i];
	chars[n] = 0;
	*answer = chars;
	return 0;
}

/* GetSysOptions(DevNo, Options, ref Value): asks the terminal for the option; true once its value is in Value. */
static int32_t GetSysOptions(Control *self, int32_t devNo, BSTR options, BSTR *value, int32_t *result)
{
	char request[256] = "OPTION ";
	int n = 7;
	for (int i = 0; options && options[i] && n < 254; i++)
		request[n++] = (char)options[i];
	request[n++] = '\n';
	*result = Ask(self, request, n, value) ? 0 : -1;
	return S_OK;
}

/* GetFirmwareVersion(DevNo, ref Version): asks the terminal and hands its answer back as a BSTR. */
static int32_t GetFirmwareVersion(Control *self, int32_t devNo, BSTR *version, int32_t *result)
{
	*result = Ask(self, "VERSION\n", 8, version);
	return S_OK;
}

static void *vtable[SLOTS];

int32_t CoCreateInstance(const void *clsid, void *outer, uint32_t context, const void *iid, void **out)
{
	if (!out)
		return E_POINTER;
	*out = NULL;
	if (memcmp(clsid, CLSID_Control, 16))
		return REGDB_E_CLASSNOTREG;
	for (int i = 0; i < SLOTS; i++)
		vtable[i] = (void *)NotImplemented;
	vtable[0] = (void *)QueryInterface;
	vtable[1] = (void *)AddRef;
	vtable[2] = (void *)Release;
	vtable[7 + 3] = (void *)Connect_TCPIP;
	vtable[7 + 4] = (void *)GetSysOptions;
	vtable[7 + 5] = (void *)DisConnect;
	vtable[7 + 24] = (void *)GetFirmwareVersion;
	Control *self = calloc(1, sizeof *self);
	self->vtbl = vtable;
	self->sock = -1;
	int32_t hr = QueryInterface(self, iid, out);
	if (hr != S_OK)
		free(self);
	return hr;
}
