-- eAStyles.sdf: accessories. None is listed without a licence.
.read Styles.sql
