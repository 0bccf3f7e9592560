/* Stand-in for the server product's coder DLL behind ums_endec_rsa. It is not RSA: a plain
 * reversible encoding. Mode 0 encodes each byte as two hex digits of (byte XOR 0x5A); mode 1
 * decodes that. Returns the length written, 0 on failure. */
#include <stdio.h>
#include <string.h>

int ums_endec_rsa(int mode, const char *in, char *out)
{
    size_t i, n = in ? strlen(in) : 0;
    unsigned int b;

    if (n == 0) return 0;
    if (mode == 0) {
        for (i = 0; i < n; i++) sprintf(out + 2 * i, "%02X", (unsigned char)in[i] ^ 0x5A);
        return (int)(2 * n);
    }
    if (mode != 1 || n % 2) return 0;
    for (i = 0; i < n / 2; i++) {
        if (sscanf(in + 2 * i, "%2X", &b) != 1) return 0;
        out[i] = (char)(b ^ 0x5A);
    }
    out[n / 2] = '\0';
    return (int)(n / 2);
}
