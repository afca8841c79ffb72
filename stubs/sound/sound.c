/* Stand-in for the PC's sound card, which is not here: an ALSA playback device (an ALSA external
 * plugin, pcm type "soundfile") that writes the samples played to it, as they are played, in the
 * format they are played in, into the file that the environment variable SOUND_OUTPUT_FILE names
 * (default /tmp/sound-output.raw), rewritten by each device opened. Playing returns at once, as a
 * sound card that takes all at once. stubs/sound/asound.conf makes it ALSA's default device.
 * Build (libasound2-dev): gcc -shared -fPIC -DPIC -o asound.conf.so sound.c -lasound; asound.conf loads
 * it from beside itself. */
#include <alsa/asoundlib.h>
#include <alsa/pcm_external.h>
#include <fcntl.h>
#include <stdlib.h>
#include <unistd.h>

typedef struct {
    snd_pcm_ioplug_t io;
    int out;
    snd_pcm_uframes_t played;
} sound_t;

static int sound_start(snd_pcm_ioplug_t *io) { return 0; }
static int sound_stop(snd_pcm_ioplug_t *io) { return 0; }

static int sound_prepare(snd_pcm_ioplug_t *io)
{
    ((sound_t *)io->private_data)->played = 0;
    return 0;
}

/* All that was written has been played. */
static snd_pcm_sframes_t sound_pointer(snd_pcm_ioplug_t *io)
{
    return ((sound_t *)io->private_data)->played;
}

static snd_pcm_sframes_t sound_transfer(snd_pcm_ioplug_t *io, const snd_pcm_channel_area_t *areas,
                                        snd_pcm_uframes_t offset, snd_pcm_uframes_t size)
{
    sound_t *sound = io->private_data;
    const char *samples = (const char *)areas[0].addr + (areas[0].first + areas[0].step * offset) / 8;
    if (write(sound->out, samples, snd_pcm_frames_to_bytes(io->pcm, size)) < 0)
        return -errno;
    sound->played += size;
    return size;
}

static int sound_close(snd_pcm_ioplug_t *io)
{
    sound_t *sound = io->private_data;
    close(sound->out);
    close(io->poll_fd);
    free(sound);
    return 0;
}

static const snd_pcm_ioplug_callback_t callbacks = {
    .start = sound_start,
    .stop = sound_stop,
    .pointer = sound_pointer,
    .transfer = sound_transfer,
    .close = sound_close,
    .prepare = sound_prepare,
};

SND_PCM_PLUGIN_DEFINE_FUNC(soundfile)
{
    static const unsigned int access[] = { SND_PCM_ACCESS_RW_INTERLEAVED };
    static const unsigned int formats[] = { SND_PCM_FORMAT_U8, SND_PCM_FORMAT_S16_LE, SND_PCM_FORMAT_S32_LE, SND_PCM_FORMAT_FLOAT_LE };
    const char *path = getenv("SOUND_OUTPUT_FILE");
    sound_t *sound;
    int err;

    if (stream != SND_PCM_STREAM_PLAYBACK)
        return -EINVAL;
    sound = calloc(1, sizeof(*sound));
    if (!sound)
        return -ENOMEM;
    sound->out = open(path ? path : "/tmp/sound-output.raw", O_WRONLY | O_CREAT | O_TRUNC, 0644);
    if (sound->out < 0) {
        free(sound);
        return -errno;
    }
    sound->io.version = SND_PCM_IOPLUG_VERSION;
    sound->io.name = "Sound output into a file";
    sound->io.flags = SND_PCM_IOPLUG_FLAG_BOUNDARY_WA;
    /* The device is always ready for more. */
    sound->io.poll_fd = open("/dev/null", O_WRONLY);
    sound->io.poll_events = POLLOUT;
    sound->io.callback = &callbacks;
    sound->io.private_data = sound;
    err = snd_pcm_ioplug_create(&sound->io, name, stream, mode);
    if (err < 0) {
        close(sound->out);
        close(sound->io.poll_fd);
        free(sound);
        return err;
    }
    snd_pcm_ioplug_set_param_list(&sound->io, SND_PCM_IOPLUG_HW_ACCESS, 1, access);
    snd_pcm_ioplug_set_param_list(&sound->io, SND_PCM_IOPLUG_HW_FORMAT, 4, formats);
    snd_pcm_ioplug_set_param_minmax(&sound->io, SND_PCM_IOPLUG_HW_CHANNELS, 1, 8);
    snd_pcm_ioplug_set_param_minmax(&sound->io, SND_PCM_IOPLUG_HW_RATE, 4000, 192000);
    snd_pcm_ioplug_set_param_minmax(&sound->io, SND_PCM_IOPLUG_HW_PERIOD_BYTES, 64, 1 << 20);
    snd_pcm_ioplug_set_param_minmax(&sound->io, SND_PCM_IOPLUG_HW_PERIODS, 2, 1024);
    *pcmp = sound->io.pcm;
    return 0;
}
SND_PCM_PLUGIN_SYMBOL(soundfile);
