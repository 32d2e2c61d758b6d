/* Stand-in for tptj.dll, the Windows DLL that Declarer declares (OpenPDF, GetPageNum,
   ClosePDF). Mono loads this libtptj.so for "tptj.dll" when it lies beside App.exe.
   The PDF work is handed to Debian's libqpdf. */
#include <qpdf/qpdf-c.h>

#define MAX_OPEN 64

static qpdf_data open_files[MAX_OPEN + 1];

/* Returns a handle above 0, or 0 when the file can't be opened with that password. */
int OpenPDF(const char *fileName, const char *password)
{
    for (int h = 1; h <= MAX_OPEN; h++) {
        if (open_files[h] == 0) {
            qpdf_data q = qpdf_init();
            qpdf_silence_errors(q);
            if (qpdf_read(q, fileName, password) & QPDF_ERRORS) {
                qpdf_get_error(q);
                qpdf_cleanup(&q);
                return 0;
            }
            open_files[h] = q;
            return h;
        }
    }
    return 0;
}

int GetPageNum(int hPDF)
{
    if (hPDF < 1 || hPDF > MAX_OPEN || open_files[hPDF] == 0)
        return -1;
    return qpdf_get_num_pages(open_files[hPDF]);
}

short ClosePDF(int hPDF)
{
    if (hPDF < 1 || hPDF > MAX_OPEN || open_files[hPDF] == 0)
        return 0;
    qpdf_cleanup(&open_files[hPDF]);
    return 1;
}
