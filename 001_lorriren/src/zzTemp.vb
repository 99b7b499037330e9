' TEMPORARY declarations while the pieces are written (not to be committed)
