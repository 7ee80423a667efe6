/* Stand-in for the HTC G-sensor's HTCSensorSDK.dll. The tilt is read from the text file named
   by GSENSOR_FILE ("TiltX TiltY") at every call; without it the phone lies flat. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

typedef struct {
    short TiltX, TiltY, Orientation, Unknown1;
    int AngleY, AngleX, Unknown2;
} SENSORDATA;

int HTCSensorOpen(int sensor) { return 1; }

void HTCSensorClose(int handle) { }

int HTCSensorGetDataOutput(int handle, SENSORDATA *data)
{
    const char *name = getenv("GSENSOR_FILE");
    FILE *f = name ? fopen(name, "r") : NULL;
    int x, y;
    memset(data, 0, sizeof *data);
    if (f == NULL) return 0;
    if (fscanf(f, "%d %d", &x, &y) == 2) {
        data->TiltX = (short)x;
        data->TiltY = (short)y;
    }
    fclose(f);
    return 1;
}
