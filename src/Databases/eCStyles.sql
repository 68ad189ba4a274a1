-- eCStyles.sdf: children's styles. None is listed without a licence.
.read Styles.sql
